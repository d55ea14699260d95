' Builds fixed-width text reports from data-access queries, writes each to a file under the
' application's startup folder, and then offers to open or print it. PrintDetailReport walks
' summary rows and their detail rows. It prints every detail row as two amount lines, with a total
' per summary row. PrintSummaryReport and PrintTotalsReport walk rows for one ID while carrying a
' running DR/CR balance that is netted to a single side. All three clear and refill the shared
' DataSet fields and _commandText. Each keeps its own row counter, which forces a page break once
' it passes a fixed limit.
Partial Public Class ReportForm10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the outer query's rows. It is shared by every report method, so each method clears it
    ''' before refilling.
    ''' </summary>
    Private _filterDataSet As DataSet = CreateDataSet()
    ''' <summary>
    ''' Holds the per-summary-row query's rows. It is cleared before every inner fill so rows from
    ''' the previous summary row don't remain.
    ''' </summary>
    Private _detailData As DataSet = CreateDataSet()

    Public Sub PrintDetailReport()
        ' Starting above the 69-row limit forces a page break before the first detail row, so the
        ' first WriteReceiptLines call gets page index 0.
        Dim nRowIndex As Integer = 70
        Dim nPageIndex As Integer = 0

        ' FreeFile returns an unused file number. Output mode replaces any existing file at this
        ' path.
        Dim nFileNum As Integer = FreeFile()
        Dim sFilePath As String = Application.StartupPath & "\SoaContAll.xls"
        FileOpen(nFileNum, sFilePath, OpenMode.Output, OpenAccess.Default)
        ' The Finally block closes the file even if a query or write throws. In that case the
        ' exception propagates and the prompt below is never shown.
        Try

        _filterDataSet.Clear()
        ' The Between bounds come from EndDatePicker and then StartDatePicker, in that order, and
        ' SQL BETWEEN includes both ends. Ordering by id fixes the order of the printed blocks.
        _commandText = "Select * from SoaSum where [Datetime] Between '" & Format(EndDatePicker.Value, "") & "' And '" & Format(StartDatePicker.Value, "") & "' order by id ASC "
        _dataAccess.FillData(_commandText, _filterDataSet)

        ' Each summary row loads its own detail rows. A summary row with no detail rows prints
        ' nothing: no header, no lines, no total.
        For ICRow = 0 To _filterDataSet.Tables(0).Rows.Count - 1
            _detailData.Clear()
            _commandText = "Select * from SoaDetail where SumId=" & Format(_filterDataSet.Tables(0).Rows(ICRow)(""), "") & " ORDER BY SumId ASC "
            _dataAccess.FillData(_commandText, _detailData)
            ' These totals reset for every summary row, so each TOTAL line covers only that row's
            ' details.
            Dim sumred As Double = 0.0
            Dim sumgreen As Double = 0.0

            For ICsumRow = 0 To _detailData.Tables(0).Rows.Count - 1
                ' The same increment-and-check follows every PrintLine below, so a break can fall
                ' between any two lines. After a reset to 9, the 61st line raises the index to 70,
                ' which triggers the next break.
                If nRowIndex > 69 Then
                    Call WriteReceiptLines(nFileNum, nPageIndex)
                    nPageIndex += 1
                    nRowIndex = 9
                End If

                ' The header block prints once per summary row, using values from the first detail
                ' row (Rows(0)).
                If ICsumRow = 0 Then

                    PrintLine(nFileNum, AppSettings.FixLen(Space(5) & "No : ", 60, False) & Space(5) & AppSettings.FixLen(CStr("Branch : " & _detailData.Tables(0).Rows(0)("")), 16, False))
                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 69 Then
                        Call WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If

                    PrintLine(nFileNum, Space(5) & StrDup(101, " "))
                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 69 Then
                        Call WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If

                    PrintLine(nFileNum, Space(5) & "")
                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 69 Then
                        Call WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If

                    PrintLine(nFileNum, Space(5) & StrDup(101, " "))
                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 69 Then
                        Call WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If
                End If

                ' Each detail row yields two amount lines. This one fills the first 13-wide amount
                ' column and leaves the second blank; the next line does the reverse. FixLen's
                ' last argument is True only for the amount columns.
                PrintLine(nFileNum, Space(5) & AppSettings.FixLen(CStr("" & _detailData.Tables(0).Rows(ICsumRow)("")), 9, False) & "" & AppSettings.FixLen(Strings.Left(CStr(_detailData.Tables(0).Rows(ICsumRow)("")), 47), 47, False) & "" & AppSettings.FixLen(Format(Val(_detailData.Tables(0).Rows(ICsumRow)("")), ""), 13, True) & "" & AppSettings.FixLen("", 13, True))
                ' Val yields 0 for text that doesn't start with a number, so such a value adds
                ' nothing to the total.
                sumred = sumred + Val(_detailData.Tables(0).Rows(ICsumRow)(""))
                nRowIndex = nRowIndex + 1
                If nRowIndex > 69 Then
                    Call WriteReceiptLines(nFileNum, nPageIndex)
                    nPageIndex += 1
                    nRowIndex = 9
                End If

                PrintLine(nFileNum, Space(5) & AppSettings.FixLen("", 9, False) & "" & AppSettings.FixLen(Strings.Left(CStr(_detailData.Tables(0).Rows(ICsumRow)("")), 47), 47, False) & "" & AppSettings.FixLen("", 13, True) & "" & AppSettings.FixLen(Format(Val(_detailData.Tables(0).Rows(ICsumRow)("")), ""), 13, True))
                sumgreen = sumgreen + Val(_detailData.Tables(0).Rows(ICsumRow)(""))
                nRowIndex = nRowIndex + 1
                If nRowIndex > 69 Then
                    Call WriteReceiptLines(nFileNum, nPageIndex)
                    nPageIndex += 1
                    nRowIndex = 9
                End If

                ' Strings.Left caps the text at 50 characters. A shorter value passes through
                ' whole before FixLen applies the width.
                PrintLine(nFileNum, Space(5) & AppSettings.FixLen("", 9, False) & "CNTR No. : " & AppSettings.FixLen(Strings.Left(CStr(_detailData.Tables(0).Rows(ICsumRow)("")), 50), 50, False))
                nRowIndex = nRowIndex + 1
                If nRowIndex > 69 Then
                    Call WriteReceiptLines(nFileNum, nPageIndex)
                    nPageIndex += 1
                    nRowIndex = 9
                End If

                PrintLine(nFileNum, "")
                nRowIndex = nRowIndex + 1
                If nRowIndex > 69 Then
                    Call WriteReceiptLines(nFileNum, nPageIndex)
                    nPageIndex += 1
                    nRowIndex = 9
                End If

                ' This runs only after the last detail row of the current summary row. For
                ' example, first-column amounts of 100 and 250 print 350 under the first heading.
                If ICsumRow = _detailData.Tables(0).Rows.Count - 1 Then
                    PrintLine(nFileNum, Space(5) & AppSettings.FixLen("", 9, False) & "T O T A L : " & AppSettings.FixLen("", 47, False) & "" & AppSettings.FixLen("Receipt", 13, True) & "" & AppSettings.FixLen("Jv.", 13, True))
                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 69 Then
                        Call WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If

                    PrintLine(nFileNum, Space(5) & AppSettings.FixLen("", 9, False) & "" & AppSettings.FixLen("", 47, False) & "" & AppSettings.FixLen(Format(sumred, ""), 13, True) & "" & AppSettings.FixLen(Format(sumgreen, ""), 13, True))

                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 69 Then
                        Call WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If
                    PrintLine(nFileNum, "")
                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 69 Then
                        Call WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If

                End If
            Next

        Next
        Finally
            ' The file is closed before the prompt, so the program that Shell starts can read the
            ' complete file.
            FileClose(nFileNum)
        End Try

        ' Val turns non-numeric or empty input into 0, which matches neither case, so nothing is
        ' launched. Input 1 opens the file maximized; input 2 passes an extra " /p" argument.
        Select Case CInt(Val(InputBox("Report Create Completed..", "", "")))
            Case 1
                Shell("" & sFilePath, AppWinStyle.MaximizedFocus)
            Case 2
                Call Shell("" & sFilePath & " /p", AppWinStyle.NormalFocus)
        End Select

    End Sub


    ''' <summary>
    ''' Writes a statement for one ID, with ContNo heading each block. A running DR/CR pair starts
    ''' from an opening balance plus earlier amounts and grows with every detail row matching ID. It
    ''' is netted and printed at both the start and the end of each summary row's block, so each
    ''' block's closing figure becomes the next block's brought-forward line.
    ''' </summary>
    Public Sub PrintSummaryReport(ByVal ID As Integer, ByVal ContNo As String)

        ' 66 exceeds the 65-row limit, forcing a break before the first detail row. After each
        ' reset to 9, a page takes 57 lines.
        Dim nRowIndex As Integer = 66
        Dim nPageIndex As Integer = 0

        Dim nFileNum As Integer = FreeFile()
        Dim sFilePath As String = Application.StartupPath & "\SoaCont.xls"

        FileOpen(nFileNum, sFilePath, OpenMode.Output, OpenAccess.Default)
        Try


        ' Clearing first discards rows a previous report left in the shared field.
        _filterDataSet.Clear()

        _commandText = "" & ID & "" & ID & "" & Format(EndDatePicker.Value, "") & "' And '" & Format(StartDatePicker.Value, "") & ""
        _dataAccess.FillData(_commandText, _filterDataSet)

        ' With no rows, nLastRow is -1 and the loop body never runs, so the file stays empty.
        Dim nLastRow As Integer = _filterDataSet.Tables(0).Rows.Count - 1
        Dim openingDR As Double = 0.0
        Dim openingCR As Double = 0.0
        Dim sumAmountDR As Double = 0.0
        Dim sumAmountCR As Double = 0.0
        ' These strings hold the netted balance in printable form. They stay Nothing until the
        ' first netting below.
        Dim sumDR As String = Nothing
        Dim sumCR As String = Nothing

        Dim i As Integer
        For i = 0 To nLastRow
            _detailData.Clear()
            _commandText = "" & Format(_filterDataSet.Tables(0).Rows(i)(""), "") & "" & ID & "" & ID & ""
            _dataAccess.FillData(_commandText, _detailData)
            ' These are per-block subtotals and reset for each summary row. sumAmountDR/CR run
            ' across all blocks.
            Dim sumVatDR As Double = 0.0
            Dim sumVatCR As Double = 0.0

            Dim j As Integer
            For j = 0 To _detailData.Tables(0).Rows.Count - 1

                If nRowIndex > 65 Then
                    WriteReceiptLines(nFileNum, nPageIndex)
                    nPageIndex += 1
                    nRowIndex = 9
                End If

                If j = 0 Then
                    PrintLine(nFileNum, AppSettings.FixLen(Space(5) & ContNo, 60, False) & Space(5) & AppSettings.FixLen(CStr("" & _detailData.Tables(0).Rows(0)("")), 16, False))
                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 65 Then
                        WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If

                    PrintLine(nFileNum, Space(5) & StrDup(101, ""))
                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 65 Then
                        WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If

                    PrintLine(nFileNum, Space(5) & "")
                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 65 Then
                        WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If

                    PrintLine(nFileNum, Space(5) & StrDup(101, " "))
                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 65 Then
                        WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If

                    ' The opening balance is fetched only during the first detail row of the first
                    ' summary row. If that summary row has no detail rows, the running pair starts
                    ' at 0.
                    If i = 0 Then
                        _commandText = "" & _queryFilter & "" & ID
                        Dim sType As String = CStr(_dataAccess.ExecuteScalar(_commandText))
                        ' sType picks which side receives the opening amount. If it matches
                        ' neither comparison, both opening values stay 0.
                        If sType = "" Then
                            _commandText = "" & _queryFilter & "" & ID
                            openingDR = CDbl(_dataAccess.ExecuteScalar(_commandText))
                            openingCR = 0.0
                        ElseIf sType = "" Then
                            _commandText = "" & _queryFilter & "" & ID
                            openingCR = CDbl(_dataAccess.ExecuteScalar(_commandText))
                            openingDR = 0.0
                        End If

                        ' Each side's amount from its query is added to that side's opening value,
                        ' giving the balance brought forward into the first block.
                        _commandText = "" & ID & "" & Format(EndDatePicker.Value, "") & "" & _reportDate & ""
                        sumAmountDR = CDbl(Format(Val(_dataAccess.ExecuteScalar(_commandText)), "")) + openingDR
                        _commandText = "" & ID & "" & Format(EndDatePicker.Value, "") & "" & _reportDate & ""
                        sumAmountCR = CDbl(Format(Val(_dataAccess.ExecuteScalar(_commandText)), "")) + openingCR
                    End If

                    ' Netting leaves at most one side non-zero. For example, DR 500 and CR 200
                    ' become DR 300 and CR 0, shown as a DR figure with a blank CR. Equal values
                    ' such as 100 and 100 skip the first two checks, and the third check zeroes
                    ' both.
                    If sumAmountDR > sumAmountCR Then
                        sumAmountDR = sumAmountDR - sumAmountCR
                        sumAmountCR = 0.0
                        sumDR = Format(sumAmountDR, "")
                        sumCR = ""
                    End If

                    If sumAmountCR > sumAmountDR Then
                        sumAmountCR = sumAmountCR - sumAmountDR
                        sumAmountDR = 0.0
                        sumDR = ""
                        sumCR = Format(sumAmountCR, "")
                    End If

                    If sumAmountDR = sumAmountCR Then
                        sumAmountDR = 0.0
                        sumAmountCR = 0.0
                        sumDR = ""
                        sumCR = ""
                    End If

                    ' The brought-forward line prints at the start of every block. For later
                    ' blocks the pair was already netted at the previous block's end, so netting
                    ' again changes nothing.
                    PrintLine(nFileNum, AppSettings.FixLenLeft(Space(5) & "", 58) & AppSettings.FixLen(sumDR, 17, True) & "" & AppSettings.FixLen(sumCR, 17, True))
                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 65 Then
                        WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If

                    PrintLine(nFileNum, "")
                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 65 Then
                        WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If
                End If

                ' These two checks are independent. A row matching both conditions prints on both
                ' sides and adds to both running totals and both subtotals.
                If _detailData.Tables(0).Rows(j)("") = CStr(ID) Then
                    PrintLine(nFileNum, Space(5) & AppSettings.FixLen(CStr("" & _detailData.Tables(0).Rows(j)("")), 10, False) & "" & AppSettings.FixLen(CStr(_detailData.Tables(0).Rows(j)("")), 50, False) & AppSettings.FixLen(Format(Val(_detailData.Tables(0).Rows(j)("")), ""), 13, True) & "" & AppSettings.FixLen("", 13, True))
                    sumAmountDR = sumAmountDR + Val(_detailData.Tables(0).Rows(j)(""))
                    sumVatDR = sumVatDR + Val(_detailData.Tables(0).Rows(j)(""))
                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 65 Then
                        WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If
                End If

                If _detailData.Tables(0).Rows(j)("") = CStr(ID) Then
                    PrintLine(nFileNum, Space(5) & AppSettings.FixLen(CStr("" & _detailData.Tables(0).Rows(j)("")), 10, False) & "" & AppSettings.FixLen(CStr(_detailData.Tables(0).Rows(j)("")), 50, False) & AppSettings.FixLen("", 13, True) & "" & AppSettings.FixLen(Format(Val(_detailData.Tables(0).Rows(j)("")), ""), 13, True))
                    sumAmountCR = sumAmountCR + Val(_detailData.Tables(0).Rows(j)(""))
                    sumVatCR = sumVatCR + Val(_detailData.Tables(0).Rows(j)(""))
                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 65 Then
                        WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If
                End If

                ' A third line per detail row, capped at 45 characters by Strings.Left.
                PrintLine(nFileNum, Space(10) & "" & AppSettings.FixLen(Strings.Left(CStr(_detailData.Tables(0).Rows(j)("")), 45), 45, False))
                nRowIndex = nRowIndex + 1
                If nRowIndex > 65 Then
                    WriteReceiptLines(nFileNum, nPageIndex)
                    nPageIndex += 1
                    nRowIndex = 9
                End If

                PrintLine(nFileNum, "")
                nRowIndex = nRowIndex + 1
                If nRowIndex > 65 Then
                    WriteReceiptLines(nFileNum, nPageIndex)
                    nPageIndex += 1
                    nRowIndex = 9
                End If

                ' After the block's last detail row, the block subtotals print, then the running
                ' pair is netted and printed as the closing figure carried into the next block.
                If j = _detailData.Tables(0).Rows.Count - 1 Then
                    'SumTotal
                    PrintLine(nFileNum, "")
                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 65 Then
                        WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If

                    ' These subtotals count only the matched rows of this block, not the opening
                    ' or brought-forward amounts.
                    PrintLine(nFileNum, Space(62) & AppSettings.FixLen(Format(sumVatDR, ""), 17, True) & "" & AppSettings.FixLen(Format(sumVatCR, ""), 17, True))
                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 65 Then
                        WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If

                    PrintLine(nFileNum, "")
                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 65 Then
                        WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If

                    ' This uses the same netting as the block start. For example, a running DR 300
                    ' / CR 0 plus matched CR rows of 450 becomes DR 0 / CR 150.
                    If sumAmountDR > sumAmountCR Then
                        sumAmountDR = sumAmountDR - sumAmountCR
                        sumAmountCR = 0.0
                        sumDR = Format(sumAmountDR, "")
                        sumCR = ""
                    End If

                    If sumAmountCR > sumAmountDR Then
                        sumAmountCR = sumAmountCR - sumAmountDR
                        sumAmountDR = 0.0
                        sumDR = ""
                        sumCR = Format(sumAmountCR, "")
                    End If

                    If sumAmountDR = sumAmountCR Then
                        sumAmountDR = 0.0
                        sumAmountCR = 0.0
                        sumDR = ""
                        sumCR = ""
                    End If

                    PrintLine(nFileNum, Space(4) & AppSettings.FixLenLeft("", 58) & AppSettings.FixLen(sumDR, 17, True) & "" & AppSettings.FixLen(sumCR, 17, True))
                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 65 Then
                        WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If

                    PrintLine(nFileNum, "")
                    nRowIndex = nRowIndex + 1
                    If nRowIndex > 65 Then
                        WriteReceiptLines(nFileNum, nPageIndex)
                        nPageIndex += 1
                        nRowIndex = 9
                    End If
                End If
            Next
        Next

        Finally
            FileClose(nFileNum)
        End Try

        ' As in PrintDetailReport, only input 1 or 2 launches anything; any other input, including
        ' text Val reads as 0, leaves the file closed and unopened.
        Select Case CInt(Val(InputBox("", "", "")))
            Case 1
                Shell("" & sFilePath, AppWinStyle.MaximizedFocus)
            Case 2
                Call Shell("" & sFilePath & " /p", AppWinStyle.NormalFocus)
        End Select

    End Sub

    ''' <summary>
    ''' Writes the page header. nPageIndex is passed ByVal, so the increments here change only the
    ''' printed page number (index + 1) and never the caller's counter. DetailGrid must have a
    ''' current row, since CurrentRow.Cells is read unconditionally.
    ''' </summary>
    Public Sub WritePageHeader(ByVal nFileNum As Integer, ByVal nPageIndex As Integer)
        ' The first page gets no form feed. Every later page first closes the previous page with a
        ' rule and Chr(12), the ASCII form feed.
        If nPageIndex = 0 Then
            nPageIndex += 1
            PrintLine(nFileNum, Chr(18))
            PrintLine(nFileNum, Space(5) & Strings.Left(AppSettings.CompanyName, 80))
            PrintLine(nFileNum, Space(5) & DetailGrid.CurrentRow.Cells("").Value)
            PrintLine(nFileNum, Chr(15))
            ' The page number prints in a 70-wide field; for page index 0 it shows 1.
            PrintLine(nFileNum, Space(5) & AppSettings.FixLen("" & EndDatePicker.Value & "" & StartDatePicker.Value, 50, False) & AppSettings.FixLen("" & nPageIndex, 70, True))
            PrintLine(nFileNum, Space(5) & StrDup(123, " "))
            PrintLine(nFileNum, Space(5) & "")
            PrintLine(nFileNum, Space(5) & "")
            PrintLine(nFileNum, Space(5) & StrDup(123, ""))
        Else
            ' Later pages differ from page 0 only by this closing rule, the form feed and an extra
            ' blank line after the dates.
            PrintLine(nFileNum, Space(5) & StrDup(123, ""))
            PrintLine(nFileNum, Chr(12))
            nPageIndex += 1
            PrintLine(nFileNum, Chr(18))
            PrintLine(nFileNum, Space(5) & Strings.Left(AppSettings.CompanyName, 80))
            PrintLine(nFileNum, Space(5) & DetailGrid.CurrentRow.Cells("").Value)
            PrintLine(nFileNum, Chr(15))
            PrintLine(nFileNum, Space(5) & AppSettings.FixLen("" & EndDatePicker.Value & "" & StartDatePicker.Value, 50, False) & AppSettings.FixLen("" & nPageIndex, 70, True))
            PrintLine(nFileNum, "")
            PrintLine(nFileNum, Space(5) & StrDup(123, " "))
            PrintLine(nFileNum, Space(5) & "")
            PrintLine(nFileNum, Space(5) & "")
            PrintLine(nFileNum, Space(5) & StrDup(123, ""))
        End If
    End Sub

    ''' <summary>
    ''' Prints one line per row of the outer query for one ID: the balance before the row, the row's
    ''' DR/CR amounts, and the netted balance after it. Each closing balance becomes the next row's
    ''' opening balance, and the period amounts are totalled at the end. Page breaks go to
    ''' WritePageHeader instead of WriteReceiptLines.
    ''' </summary>
    Public Sub PrintTotalsReport(ByVal ID As Integer)
        ' 66 exceeds the limit, so WritePageHeader runs before the first row. After each reset to
        ' 13, a page holds 53 lines.
        Dim nRowIndex As Integer = 66
        Dim nPageIndex As Integer = 0
        Dim nFileNum As Integer = FreeFile()
        Dim sFilePath As String = Application.StartupPath & ""
        FileOpen(nFileNum, sFilePath, OpenMode.Output, OpenAccess.Default)
        Try

        _filterDataSet.Clear()
        _commandText = "" & ID & "" & ID & "" & Format(EndDatePicker.Value, "") & "" & Format(StartDatePicker.Value, "") & ""
        _dataAccess.FillData(_commandText, _filterDataSet)

        Dim nLastRow As Integer = _filterDataSet.Tables(0).Rows.Count - 1
        Dim openingDR As Double = 0.0
        Dim openingCR As Double = 0.0
        Dim balanceDR As Double = 0.0
        Dim balanceCR As Double = 0.0
        Dim totalDR As Double = 0.0
        Dim totalCR As Double = 0.0
        Dim closingDR As Double = 0.0
        Dim closingCR As Double = 0.0

        For i As Integer = 0 To nLastRow
            ' Checked before each row so a row's line never starts past the limit.
            If nRowIndex > 65 Then
                WritePageHeader(nFileNum, nPageIndex)
                nPageIndex += 1
                nRowIndex = 13
            End If

            Dim amountDR, amountCR As Double
            ' The opening balance and earlier amounts are fetched once, before the first row,
            ' using the same queries and sType choice as PrintSummaryReport.
            If i = 0 Then
                _commandText = "" & _queryFilter & "" & ID
                Dim sType As String = CStr(_dataAccess.ExecuteScalar(_commandText))
                If sType = "" Then
                    _commandText = "" & _queryFilter & "" & ID
                    openingDR = CDbl(_dataAccess.ExecuteScalar(_commandText))
                    openingCR = 0.0
                ElseIf sType = "" Then
                    _commandText = "" & _queryFilter & "" & ID
                    openingCR = CDbl(_dataAccess.ExecuteScalar(_commandText))
                    openingDR = 0.0
                End If

                _commandText = "" & ID & "" & Format(EndDatePicker.Value, "") & "" & _reportDate & ""
                balanceDR = CDbl(Format(Val(_dataAccess.ExecuteScalar(_commandText)), "")) + openingDR
                _commandText = "" & ID & "" & Format(EndDatePicker.Value, "") & "" & _reportDate & ""
                balanceCR = CDbl(Format(Val(_dataAccess.ExecuteScalar(_commandText)), "")) + openingCR

                ' Netting leaves at most one side non-zero. For example, DR 120 and CR 200 become
                ' DR 0 and CR 80.
                If balanceDR > balanceCR Then
                    balanceDR = balanceDR - balanceCR
                    balanceCR = 0.0
                End If
                If balanceCR > balanceDR Then
                    balanceCR = balanceCR - balanceDR
                    balanceDR = 0.0
                End If
                If balanceDR = balanceCR Then
                    balanceDR = 0.0
                    balanceCR = 0.0
                End If
            End If

            ' Each row's DR and CR amounts come from two scalar queries keyed by ID and the row's
            ' value.
            _commandText = "" & ID & "" & Format(_filterDataSet.Tables(0).Rows(i)(""), "") & ""
            amountDR = CDbl(Format(Val(_dataAccess.ExecuteScalar(_commandText)), ""))
            _commandText = "" & ID & "" & Format(_filterDataSet.Tables(0).Rows(i)(""), "") & ""
            amountCR = CDbl(Format(Val(_dataAccess.ExecuteScalar(_commandText)), ""))
            ' The totals sum period amounts only; they exclude opening balances.
            totalDR = totalDR + amountDR
            totalCR = totalCR + amountCR

            ' For example, balance DR 300 / CR 0 with amounts DR 50 / CR 400 compares 350 with
            ' 400, giving closing CR 50 and DR 0. Equal sides close at zero on both.
            If balanceDR + amountDR > balanceCR + amountCR Then
                closingDR = balanceDR + amountDR - (balanceCR + amountCR)
                closingCR = 0.0
            End If
            If balanceCR + amountCR > balanceDR + amountDR Then
                closingCR = balanceCR + amountCR - (balanceDR + amountDR)
                closingDR = 0.0
            End If
            If balanceDR + amountDR = balanceCR + amountCR Then
                closingDR = 0.0
                closingCR = 0.0
            End If

            ' Prints column 1 of the row, then the opening, amount and closing pairs, each
            ' right-aligned in 16- or 17-wide fields.
            PrintLine(nFileNum, Space(5) & AppSettings.FixLen(CStr(_filterDataSet.Tables(0).Rows(i)(1)), 10, False) & "" & AppSettings.FixLen(Format(balanceDR, ""), 17, True) & "" & AppSettings.FixLen(Format(balanceCR, ""), 16, True) & "" & AppSettings.FixLen(Format(amountDR, ""), 17, True) & "" & AppSettings.FixLen(Format(amountCR, ""), 17, True) & "" & AppSettings.FixLen(Format(closingDR, ""), 17, True) & "" & AppSettings.FixLen(Format(closingCR, ""), 16, True))
            nRowIndex = nRowIndex + 1
            If nRowIndex > 65 Then
                WritePageHeader(nFileNum, nPageIndex)
                nPageIndex += 1
                nRowIndex = 13
            End If

            PrintLine(nFileNum, "")
            nRowIndex = nRowIndex + 1
            If nRowIndex > 65 Then
                WritePageHeader(nFileNum, nPageIndex)
                nPageIndex += 1
                nRowIndex = 13
            End If

            ' Carrying the closing pair forward makes the next row open where this one closed.
            balanceDR = closingDR
            balanceCR = closingCR

            ' The totals follow only the last row. No page check follows the totals line, so it
            ' can run past the limit.
            If i = _filterDataSet.Tables(0).Rows.Count - 1 Then
                PrintLine(nFileNum, Space(5) & "")
                nRowIndex = nRowIndex + 1
                If nRowIndex > 65 Then
                    WritePageHeader(nFileNum, nPageIndex)
                    nPageIndex += 1
                    nRowIndex = 13
                End If

                PrintLine(nFileNum, Space(53) & AppSettings.FixLen(Format(totalDR, ""), 18, True) & "" & AppSettings.FixLen(Format(totalCR, ""), 18, True))
                PrintLine(nFileNum, Space(5) & "")
            End If
        Next

        Finally
            ' Closing in Finally releases the file number even when a query throws.
            FileClose(nFileNum)
        End Try

        ' Only input 1 or 2 launches anything. Any other input does nothing.
        Select Case CInt(Val(InputBox("", "", "")))
            Case 1
                Shell("" & sFilePath, AppWinStyle.MaximizedFocus)
            Case 2
                Call Shell("" & sFilePath & " /p", AppWinStyle.NormalFocus)
        End Select
    End Sub

End Class

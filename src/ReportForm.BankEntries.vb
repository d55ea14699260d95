Partial Public Class ReportForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a fixed-width text report of the rows returned for the chosen date range, one
    ''' numbered line per row with running totals and a page break by line count, then closes the
    ''' file and opens it through Shell according to OpenModeCombo.
    ''' </summary>
    Public Sub GenerateReport2()
        ' lineCount tracks the lines used on the current page, pageNumber is printed in each
        ' header, and printHeader tells the next loop pass to write a fresh header before its row.
        Dim lineCount, pageNumber As Integer
        Dim printHeader As Boolean
        Dim fileNumber As Integer
        Dim reportPath As String
        ' VB sets these Double locals to 0, so the totals start at zero without explicit
        ' assignment. With no rows they print as zeros.
        Dim totalColumn1 As Double
        Dim totalColumn2 As Double
        Dim totalColumn3, totalColumn4 As Double
        ' printHeader starts True, so the first row is always preceded by a header, and pageNumber
        ' goes from 0 to 1 on that first header.
        lineCount = 0
        pageNumber = 0
        printHeader = True
        ' FreeFile returns an unused file number. OpenMode.Output creates CurrentReport.txt beside
        ' the executable, or empties it if it exists, so each run replaces the previous report.
        fileNumber = FreeFile()
        reportPath = Application.StartupPath & "\CurrentReport.txt"
        FileOpen(fileNumber, reportPath, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        ' The Finally closes the file even when the query or a row conversion throws. The
        ' exception then leaves the method, so the Shell calls below run only after a successful
        ' write.
        Try
        ' Clearing before the fill stops rows from an earlier run from adding to this run's row
        ' count and totals.
        SourceDataSet12.Clear()
        ' The category text is placed straight after the table alias, and both dates are formatted
        ' with AppSettings.SqlDateFormat. Ordering by account and then date sets the order of the
        ' lines and therefore their row numbers.
        _commandText = String.Concat(New String() {"select * from Bank_Entrants b ", CategoryComboBox.Text, " where b.order_date between ", Format(FromDatePicker.Value, AppSettings.SqlDateFormat), " and ", Format(ToDatePicker.Value, AppSettings.SqlDateFormat), " order by b.account_id, b.order_date"})
        _queryExecutor.FillDataSet(_commandText, SourceDataSet12)
        ' With no rows, lastRowIndex is -1 and the loop is skipped. No header is written, and only
        ' the totals block follows.
        Dim lastRowIndex As Integer = SourceDataSet12.Tables(0).Rows.Count - 1
        For rowIndex As Integer = 0 To lastRowIndex
            If printHeader = True Then
                ' pageNumber rises only when a header is written, so it counts pages, not rows.
                pageNumber += 1
                PrintLine(fileNumber, Chr(18))
                PrintLine(fileNumber, AppSettings.CenterText("", 166))
                ' Fifteen spaces, a 136-wide centred title and a 15-wide right-aligned field
                ' holding the page number add up to 166, the width used by the other header lines.
                PrintLine(fileNumber, Space(15) & AppSettings.CenterText("PRISHJET E IMPORTUAR===>", 136) & AppSettings.PadText("DATE:" & CStr(pageNumber), 15, True))
                PrintLine(fileNumber, AppSettings.CenterText("", 166))
                PrintLine(fileNumber, "" & CategoryComboBox.Text & "BORDERO NR.     : ")
                PrintLine(fileNumber, "")
                PrintLine(fileNumber, "")
                PrintLine(fileNumber, "" & AppSettings.ReportCompName & "")
                PrintLine(fileNumber, " PER PERIDHEN E DATAVE " & FromDatePicker.Text & " DERI " & ToDatePicker.Text)
                PrintLine(fileNumber, "")
                PrintLine(fileNumber, "" & Format(Now.Date, AppSettings.SqlDateFormat))
                PrintLine(fileNumber, StrDup(166, ""))
                PrintLine(fileNumber, "")
                PrintLine(fileNumber, "")
                PrintLine(fileNumber, StrDup(166, ""))
                PrintLine(fileNumber, "")
                PrintLine(fileNumber, "")
                PrintLine(fileNumber, StrDup(166, ""))
                printHeader = False
                ' Resetting lineCount to 16 accounts for the header. The check at the end of the
                ' loop breaks after more than 65 lines, so a page holds 50 detail rows (16 + 50 =
                ' 66).
                lineCount = 16
            End If
            ' Setting the flag here as well keeps it False for every row whether or not a header
            ' was just written. Only the page-break check sets it True again.
            printHeader = False
            ' One of three row layouts is chosen from the category text and a row value compared
            ' with 891. All three share the same column widths and differ only in which values
            ' fill the numeric cells.
            If CategoryComboBox.Text = "" Then
                If SourceDataSet12.Tables(0).Rows(rowIndex).Item("") = "" Then
                    If SourceDataSet12.Tables(0).Rows(rowIndex).Item("") >= 891 Then
                        ' The first cell is rowIndex + 1, so numbering starts at 1 and carries on
                        ' across pages. Text cells are cut with Strings.Left before padding (40
                        ' and 26), so a long value cannot push later columns sideways. In this
                        ' layout the second and third numeric cells each add two values.
                        PrintLine(fileNumber, AppSettings.PadText(CStr(rowIndex + 1), 5, True) & "" & AppSettings.PadText(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 8, False) & "" & AppSettings.PadText(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 10, True) & "" & AppSettings.PadText(Strings.Left(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 40), 40, False) & "" & AppSettings.PadText(Strings.Left(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 26), 26, False) & Space(12) & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 14, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")) + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 12, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")) + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 12, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 12, True))
                    Else
                        ' Same layout and sums as the line above, but taken when the row value is
                        ' below 891.
                        PrintLine(fileNumber, AppSettings.PadText(CStr(rowIndex + 1), 5, True) & "" & AppSettings.PadText(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 8, False) & "" & AppSettings.PadText(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 10, True) & "" & AppSettings.PadText(Strings.Left(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 40), 40, False) & "" & AppSettings.PadText(Strings.Left(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 26), 26, False) & Space(12) & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 14, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")) + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 12, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")) + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 12, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 12, True))
                    End If
                Else
                    ' Same widths as the branch above. Only the 891 test is skipped for this case.
                    PrintLine(fileNumber, AppSettings.PadText(CStr(rowIndex + 1), 5, True) & "" & AppSettings.PadText(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 8, False) & "" & AppSettings.PadText(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 10, True) & "" & AppSettings.PadText(Strings.Left(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 40), 40, False) & "" & AppSettings.PadText(Strings.Left(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 26), 26, False) & Space(12) & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 14, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")) + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 12, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")) + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 12, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 12, True))
                End If
            ElseIf SourceDataSet12.Tables(0).Rows(rowIndex).Item("") = "" Then
                If SourceDataSet12.Tables(0).Rows(rowIndex).Item("") >= 891 Then
                    ' In this layout each numeric cell shows a single value rather than a sum of
                    ' two.
                    PrintLine(fileNumber, AppSettings.PadText(CStr(rowIndex + 1), 5, True) & "" & AppSettings.PadText(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 8, False) & "" & AppSettings.PadText(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 10, True) & "" & AppSettings.PadText(Strings.Left(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 40), 40, False) & "" & AppSettings.PadText(Strings.Left(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 26), 26, False) & Space(12) & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 14, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 12, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 12, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 12, True))
                Else
                    PrintLine(fileNumber, AppSettings.PadText(CStr(rowIndex + 1), 5, True) & "" & AppSettings.PadText(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 8, False) & "" & AppSettings.PadText(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 10, True) & "" & AppSettings.PadText(Strings.Left(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 40), 40, False) & "" & AppSettings.PadText(Strings.Left(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 26), 26, False) & Space(12) & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 14, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 12, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 12, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 12, True))
                End If
            Else
                ' Rows that match neither category test fall here, again with single values per
                ' numeric cell.
                PrintLine(fileNumber, AppSettings.PadText(CStr(rowIndex + 1), 5, True) & "" & AppSettings.PadText(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 8, False) & "" & AppSettings.PadText(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 10, True) & "" & AppSettings.PadText(Strings.Left(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 40), 40, False) & "" & AppSettings.PadText(Strings.Left(CStr(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), 26), 26, False) & Space(12) & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 14, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 12, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 12, True) & "" & AppSettings.PadText(Format(Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")), ""), 12, True))
            End If
            ' Each detail row uses one line of the page budget counted from 16.
            lineCount += 1
            ' The totals follow the same category test as the layouts. totalColumn2 and
            ' totalColumn3 add two values per row only in the branch whose printed cells also show
            ' sums, so each total matches the column it ends up under.
            If CategoryComboBox.Text = "" Then
                If SourceDataSet12.Tables(0).Rows(rowIndex).Item("") <> "" Then
                    totalColumn1 = totalColumn1 + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item(""))
                Else
                    ' The 891 comparison repeats the one in the layout selection, so the value
                    ' summed here matches the value shown in the first numeric cell.
                    If SourceDataSet12.Tables(0).Rows(rowIndex).Item("") >= 891 Then
                        totalColumn1 = totalColumn1 + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item(""))
                    Else
                        totalColumn1 = totalColumn1 + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item(""))
                    End If
                End If
                totalColumn2 = totalColumn2 + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")) + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item(""))

                totalColumn3 = totalColumn3 + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item("")) + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item(""))
                totalColumn4 = totalColumn4 + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item(""))
            Else
                If SourceDataSet12.Tables(0).Rows(rowIndex).Item("") <> "" Then
                    totalColumn1 = totalColumn1 + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item(""))
                Else
                    If SourceDataSet12.Tables(0).Rows(rowIndex).Item("") >= 891 Then
                        totalColumn1 = totalColumn1 + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item(""))
                    Else
                        totalColumn1 = totalColumn1 + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item(""))
                    End If
                End If

                ' In this branch each total takes one value per row, matching the single-value
                ' layouts.
                totalColumn2 = totalColumn2 + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item(""))
                totalColumn3 = totalColumn3 + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item(""))
                totalColumn4 = totalColumn4 + Val(SourceDataSet12.Tables(0).Rows(rowIndex).Item(""))
            End If
            ' Example: after a header lineCount is 16. The 50th row brings it to 66, which exceeds
            ' 65 and ends the page.
            If lineCount > 65 Then
                PrintLine(fileNumber, StrDup(190, ""))

                ' Chr(12) is the ASCII form feed, so a printer starts a new sheet. The True flag
                ' makes the next row write a header with the next page number. If the last row
                ' ends a page, the totals go on the new sheet without a header.
                PrintLine(fileNumber, Chr(12))
                printHeader = True
            End If
        Next rowIndex
        ' The totals block reuses the detail widths so each sum sits under its column. The rule
        ' cells are 12 wide, right-aligned inside cells of 14 and 12.
        PrintLine(fileNumber, AppSettings.PadText("", 5, True) & "" & AppSettings.PadText("", 8, False) & "" & AppSettings.PadText("", 10, True) & "" & AppSettings.PadText("", 40, False) & "" & AppSettings.PadText("", 26, False) & Space(12) & AppSettings.PadText(StrDup(12, ""), 14, True) & "" & AppSettings.PadText(StrDup(12, ""), 12, True) & "" & AppSettings.PadText(StrDup(12, ""), 12, True) & "" & AppSettings.PadText(StrDup(12, ""), 12, True))
        ' The label is padded to 38, which equals the 26-wide text cell plus the 12 spaces it
        ' replaces, so the four totals line up with the detail rows.
        PrintLine(fileNumber, AppSettings.PadText("", 5, True) & "" & AppSettings.PadText("", 8, False) & "" & AppSettings.PadText("", 10, True) & "" & AppSettings.PadText("", 40, False) & "" & AppSettings.PadText(" E GONGES:", 38, True) & AppSettings.PadText(Format(totalColumn1, ""), 14, True) & "" & AppSettings.PadText(Format(totalColumn2, ""), 12, True) & "" & AppSettings.PadText(Format(totalColumn3, ""), 12, True) & "" & AppSettings.PadText(Format(totalColumn4, ""), 12, True))
        PrintLine(fileNumber, AppSettings.PadText("", 5, True) & "" & AppSettings.PadText("", 8, False) & "" & AppSettings.PadText("", 10, True) & "" & AppSettings.PadText("", 40, False) & "" & AppSettings.PadText("", 26, False) & Space(12) & AppSettings.PadText(StrDup(12, "        "), 14, True) & "" & AppSettings.PadText(StrDup(12, ""), 12, True) & "" & AppSettings.PadText(StrDup(12, "        "), 12, True) & "" & AppSettings.PadText(StrDup(12, ""), 12, True))
        PrintLine(fileNumber, "")
        PrintLine(fileNumber, AppSettings.CenterText("", 166))
        PrintLine(fileNumber, "")
        PrintLine(fileNumber, "")
        PrintLine(fileNumber, "")
        PrintLine(fileNumber, "")
        ' The end date is printed again below the totals as the closing line of the report.
        PrintLine(fileNumber, "" & ToDatePicker.Text & "")
        PrintLine(fileNumber, "")
        Finally
            ' Closing before Shell runs flushes all output, so the program that opens the file
            ' sees the finished report.
            FileClose(fileNumber)
        End Try
        ' SelectedIndex 0 opens the file maximized and 1 opens it in a normal window. Any other
        ' value, including -1 when nothing is selected, leaves the file on disk unopened. With
        ' Wait False, Shell returns without waiting for the program to exit.
        If OpenModeCombo.SelectedIndex = 0 Then
            Shell("" & reportPath, AppWinStyle.MaximizedFocus, False, -1)
        End If
        If OpenModeCombo.SelectedIndex = 1 Then
            Shell("" & reportPath & "", AppWinStyle.NormalFocus, False, -1)
        End If
    End Sub
End Class

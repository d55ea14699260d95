Partial Public Class ReportForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid whose current row supplies a header line in WriteReportStyle, so that grid must have a
    ''' current row whenever a balance report starts a page.
    ''' </summary>
    Friend ResultGrid As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Writes PK.TXT as a ledger for the chosen date range. Each main-query row opens its own
    ''' detail query, and each detail row prints on the debit or credit side. SUM_NoD and SUM_NoC
    ''' carry the running balance from one group into the next, while NoD and NoC hold only the
    ''' current group's subtotal. After every printed line, P is checked against the 65-line budget.
    ''' </summary>
    Public Sub ExportDetailedReport(ByVal typeCode As Integer, ByVal title As String)
        ' Starting above 65 makes the first check write a page header before any line is printed.
        Dim P As Integer = 66
        Dim PageCount As Integer = 0
        Dim BN As Integer = FreeFile()
        ' Output mode truncates the file. ExportBalanceReport writes to this same fixed path, so
        ' each run of either report replaces the previous output.
        Dim RM As String = Application.StartupPath & "\PK.TXT"
        FileOpen(BN, RM, OpenMode.Output)
        Try
        ' Cleared so that rows from an earlier run are not mixed into this fill. Tables(0) must
        ' exist after Open_DataSet, or the row count in the loop fails.
        _mainData.Clear()
        ' Both date bounds are inclusive, and both dates are formatted with AppSettings.DateFormat
        ' rather than the pickers' display text.
        _commandText = "Select *From QRY_OP_1_#  Where #=" & typeCode & " And #=" & typeCode & " And BDATE>=#" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "# AND BDATE<=#" & Format(ToDatePicker.Value, AppSettings.DateFormat) & "#"
        _queryExecutor.Open_DataSet(_commandText, _mainData)
        Dim NB As Double = 0
        Dim NA As Double = 0
        Dim SUM_NoD As Double = 0
        Dim SUM_NoC As Double = 0
        ' These hold the formatted balance for the debit column (SSR) and the credit column
        ' (SSB1). The side whose net amount is zero is left as empty text.
        Dim SSR As String = Nothing
        Dim SSB1 As String = Nothing
        For R As Integer = 0 To _mainData.Tables(0).Rows.Count - 1
            ' Cleared on every main row so that one group's detail rows do not accumulate into the
            ' next. A detail query with no rows skips the inner loop, so that group prints
            ' nothing, not even its block header.
            _detailData.Clear()
            _commandText = "" & Format(_mainData.Tables(0).Rows(R).Item(""), AppSettings.DateFormat) & "" & typeCode & "" & typeCode & ""
            _queryExecutor.Open_DataSet(_commandText, _detailData)
            ' Reset for each group, unlike the running SUM_ totals, so the subtotal line after a
            ' group's last row covers only that group.
            Dim NoD As Double = 0
            Dim NoC As Double = 0
            For I As Integer = 0 To _detailData.Tables(0).Rows.Count - 1
                ' WriteReportHeader receives the page counter before it is incremented, so the
                ' first call gets 0.
                If P > 65 Then
                    WriteReportHeader(BN, PageCount)
                    PageCount = PageCount + 1
                    ' The header leaves the counter at 9. A break comes once it passes 65, so a
                    ' page holds 57 lines after its header.
                    P = 9
                End If
                ' The block header, separators and brought-forward balance print only once per
                ' group, ahead of its first detail row.
                If I = 0 Then
                    PrintLine(BN, AppSettings.PadText(Space(5) & title, 60, False) & Space(5) & AppSettings.PadText(CStr("" & _detailData.Tables(0).Rows(0).Item("")), 16, False))
                    P = P + 1
                    If P > 65 Then
                        WriteReportHeader(BN, PageCount)
                        PageCount = PageCount + 1
                        P = 9
                    End If
                    PrintLine(BN, Space(5) & StrDup(101, ""))
                    P = P + 1
                    If P > 65 Then
                        WriteReportHeader(BN, PageCount)
                        PageCount = PageCount + 1
                        P = 9
                    End If
                    PrintLine(BN, Space(5) & "")
                    P = P + 1
                    If P > 65 Then
                        WriteReportHeader(BN, PageCount)
                        PageCount = PageCount + 1
                        P = 9
                    End If
                    PrintLine(BN, Space(5) & StrDup(101, ""))
                    P = P + 1
                    If P > 65 Then
                        WriteReportHeader(BN, PageCount)
                        PageCount = PageCount + 1
                        P = 9
                    End If
                    ' The opening balance is fetched only for the first group. Later groups start
                    ' from the balance carried over from the previous group's closing lines.
                    If R = 0 Then
                        _commandText = "" & _accountKey & "" & typeCode
                        ' The text of this scalar result decides which side receives the extra
                        ' opening amount. A value matching neither case leaves NB and NA at their
                        ' initial 0.
                        Select Case CStr(_queryExecutor.Scalar_Data(_commandText))
                            Case "¿"
                                _commandText = "" & _accountKey & "" & typeCode
                                NB = CDbl(_queryExecutor.Scalar_Data(_commandText))
                                NA = 0
                            Case "Â"
                                _commandText = "" & _accountKey & "" & typeCode
                                NA = CDbl(_queryExecutor.Scalar_Data(_commandText))
                                NB = 0
                        End Select
                        _commandText = "Select  SUM(NAB)  From QRY_OPENING_#  Where (JWEIGH ='" & typeCode & "') And (BDATE<=#" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "#) And (ACODE =" & _customerKey & ") "
                        ' Adds the sum up to and including FromDate to the amount chosen above.
                        ' For example, a NAB sum of 500 with NB = 200 gives SUM_NoD = 700.
                        SUM_NoD = CDbl(Format(ScalarToDouble(_queryExecutor.Scalar_Data(_commandText)), "")) + NB
                        _commandText = "Select  SUM(NAA)  From QRY_OPENING_#  Where (JWEIGH ='" & typeCode & "') And (BDATE<=#" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "#) And (ACODE =" & _customerKey & ") "
                        SUM_NoC = CDbl(Format(ScalarToDouble(_queryExecutor.Scalar_Data(_commandText)), "")) + NA
                    End If
                    ' Nets the two sides so only the larger one keeps the difference. With D = 700
                    ' and C = 300, D becomes 400, C becomes 0, and SSR shows 400. Because the
                    ' first If zeroes one side, the later tests cannot also fire, and equal sides
                    ' both become 0.
                    If SUM_NoD > SUM_NoC Then
                        SUM_NoD = SUM_NoD - SUM_NoC
                        SUM_NoC = 0
                        SSR = Format(SUM_NoD, "")
                        SSB1 = ""
                    End If
                    If SUM_NoC > SUM_NoD Then
                        SUM_NoC = SUM_NoC - SUM_NoD
                        SUM_NoD = 0
                        SSR = ""
                        SSB1 = Format(SUM_NoC, "")
                    End If
                    If SUM_NoD = SUM_NoC Then
                        SUM_NoD = 0
                        SUM_NoC = 0
                        SSR = ""
                        SSB1 = ""
                    End If
                    PrintLine(BN, AppSettings.FitText(Space(5) & "", 58) & AppSettings.PadText(SSR, 17, True) & "" & AppSettings.PadText(SSB1, 17, True))
                    P = P + 1
                    If P > 65 Then
                        WriteReportHeader(BN, PageCount)
                        PageCount = PageCount + 1
                        P = 9
                    End If
                    PrintLine(BN, "")
                    P = P + 1
                    If P > 65 Then
                        WriteReportHeader(BN, PageCount)
                        PageCount = PageCount + 1
                        P = 9
                    End If
                End If
                ' A row passing this test prints its amount in the left (debit) column and adds it
                ' to both the running SUM_NoD and the group's NoD.
                If _detailData.Tables(0).Rows(I).Item("") = CStr(typeCode) Then
                    PrintLine(BN, Space(5) & AppSettings.PadText(CStr("" & _detailData.Tables(0).Rows(I).Item("")), 10, False) & "" & AppSettings.PadText(CStr(_detailData.Tables(0).Rows(I).Item("")), 50, False) & AppSettings.PadText(Format(CDbl(_detailData.Tables(0).Rows(I).Item("")), ""), 13, True) & "" & AppSettings.PadText("", 13, True))
                    SUM_NoD = SUM_NoD + CDbl(_detailData.Tables(0).Rows(I).Item(""))
                    NoD = NoD + CDbl(_detailData.Tables(0).Rows(I).Item(""))
                    P = P + 1
                    If P > 65 Then
                        WriteReportHeader(BN, PageCount)
                        PageCount = PageCount + 1
                        P = 9
                    End If
                End If
                ' A row passing this test prints its amount in the right (credit) column and feeds
                ' SUM_NoC and NoC.
                If _detailData.Tables(0).Rows(I).Item("") = CStr(typeCode) Then
                    PrintLine(BN, Space(5) & AppSettings.PadText(CStr("" & _detailData.Tables(0).Rows(I).Item("")), 10, False) & "" & AppSettings.PadText(CStr(_detailData.Tables(0).Rows(I).Item("")), 50, False) & AppSettings.PadText("", 13, True) & "" & AppSettings.PadText(Format(CDbl(_detailData.Tables(0).Rows(I).Item("")), ""), 13, True))
                    SUM_NoC = SUM_NoC + CDbl(_detailData.Tables(0).Rows(I).Item(""))
                    NoC = NoC + CDbl(_detailData.Tables(0).Rows(I).Item(""))
                    P = P + 1
                    If P > 65 Then
                        WriteReportHeader(BN, PageCount)
                        PageCount = PageCount + 1
                        P = 9
                    End If
                End If
                ' Each description line is cut with Left before padding, so long text cannot widen
                ' its column. CStr needs these columns to be non-null.
                PrintLine(BN, Space(10) & "" & AppSettings.PadText(Strings.Left(CStr(_detailData.Tables(0).Rows(I).Item("")), 45), 45, False))
                P = P + 1
                If P > 65 Then
                    WriteReportHeader(BN, PageCount)
                    PageCount = PageCount + 1
                    P = 9
                End If
                PrintLine(BN, Space(10) & "" & AppSettings.PadText(Strings.Left(CStr(_detailData.Tables(0).Rows(I).Item("")), 45), 45, False))
                P = P + 1
                If P > 65 Then
                    WriteReportHeader(BN, PageCount)
                    PageCount = PageCount + 1
                    P = 9
                End If
                PrintLine(BN, "")
                P = P + 1
                If P > 65 Then
                    WriteReportHeader(BN, PageCount)
                    PageCount = PageCount + 1
                    P = 9
                End If
                ' After a group's last detail row, this prints its subtotals and then re-nets the
                ' running balance. For example, carried D = 400 plus debits of 100 and credits of
                ' 600 gives 500 against 600, which nets to a credit of 100 shown in SSB1.
                If I = _detailData.Tables(0).Rows.Count - 1 Then
                    PrintLine(BN, "")
                    P = P + 1
                    If P > 65 Then
                        WriteReportHeader(BN, PageCount)
                        PageCount = PageCount + 1
                        P = 9
                    End If
                    PrintLine(BN, Space(62) & AppSettings.PadText(Format(NoD, ""), 17, True) & "" & AppSettings.PadText(Format(NoC, ""), 17, True))
                    P = P + 1
                    If P > 65 Then
                        WriteReportHeader(BN, PageCount)
                        PageCount = PageCount + 1
                        P = 9
                    End If
                    PrintLine(BN, "")
                    P = P + 1
                    If P > 65 Then
                        WriteReportHeader(BN, PageCount)
                        PageCount = PageCount + 1
                        P = 9
                    End If
                    If SUM_NoD > SUM_NoC Then
                        SUM_NoD = SUM_NoD - SUM_NoC
                        SUM_NoC = 0
                        SSR = Format(SUM_NoD, "")
                        SSB1 = ""
                    End If
                    If SUM_NoC > SUM_NoD Then
                        SUM_NoC = SUM_NoC - SUM_NoD
                        SUM_NoD = 0
                        SSR = ""
                        SSB1 = Format(SUM_NoC, "")
                    End If
                    If SUM_NoD = SUM_NoC Then
                        SUM_NoD = 0
                        SUM_NoC = 0
                        SSR = ""
                        SSB1 = ""
                    End If
                    PrintLine(BN, Space(4) & AppSettings.FitText("", 58) & AppSettings.PadText(SSR, 17, True) & "" & AppSettings.PadText(SSB1, 17, True))
                    P = P + 1
                    If P > 65 Then
                        WriteReportHeader(BN, PageCount)
                        PageCount = PageCount + 1
                        P = 9
                    End If
                    PrintLine(BN, "")
                    P = P + 1
                    If P > 65 Then
                        WriteReportHeader(BN, PageCount)
                        PageCount = PageCount + 1
                        P = 9
                    End If
                End If
            Next
        Next
        Finally
            ' Closing in Finally releases the file even when a query or conversion throws. The
            ' viewer lines below run only when no exception occurred.
            FileClose(BN)
        End Try
        ' Index 0 opens the file in Notepad, and index 1 hands it to the shell's default handler
        ' for its type. Any other index, including -1 when nothing is selected, leaves the file
        ' written but not opened.
        If OpenModeCombo.SelectedIndex = 0 Then Shell("NOTEPAD.EXE " & RM, AppWinStyle.MaximizedFocus)
        If OpenModeCombo.SelectedIndex = 1 Then Shell("RUNDLL32 C:\WINDOWS\SYSTEM32\SHELL32.DLL,ShellExec_RunDLL " & RM & "", AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' Writes PK.TXT with one line per main-query row: opening balance, that row's debit and
    ''' credit, and closing balance. Each closing balance becomes the next row's opening balance,
    ''' and debit and credit totals print after the last row. When the query returns no rows, no
    ''' header or totals are written.
    ''' </summary>
    Public Sub ExportBalanceReport(ByVal typeCode As Integer)
        ' Same forced first header as ExportDetailedReport. Here WriteReportStyle is followed by
        ' resetting the counter to 13, so a page holds 53 lines after its header.
        Dim P As Integer = 66
        Dim PageCount As Integer = 0
        Dim BN As Integer = FreeFile()
        Dim RM As String = Application.StartupPath & "\PK.TXT"
        FileOpen(BN, RM, OpenMode.Output)
        Try
        _mainData.Clear()
        _commandText = "Select *From QRY_OP_1_Q_#  Where #=" & typeCode & " And (Q1=1) And #=" & typeCode & " And BDATE>=#" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "# AND BDATE<=#" & Format(ToDatePicker.Value, AppSettings.DateFormat) & "#"
        _queryExecutor.Open_DataSet(_commandText, _mainData)
        Dim NB As Double = 0
        Dim NA As Double = 0
        Dim SUM_NoD As Double = 0
        Dim SUM_NoC As Double = 0
        Dim NoD As Double = 0
        Dim NoC As Double = 0
        Dim BalanceD As Double = 0
        Dim BalanceC As Double = 0
        For R As Integer = 0 To _mainData.Tables(0).Rows.Count - 1
            If P > 65 Then
                WriteReportStyle(BN, PageCount)
                PageCount = PageCount + 1
                P = 13
            End If
            Dim NoD1 As Double
            Dim NoC1 As Double
            ' The opening balance is computed only before the first row, using the same queries as
            ' ExportDetailedReport, and netted at once so that only one side is non-zero.
            If R = 0 Then
                _commandText = "" & _accountKey & "" & typeCode
                Select Case CStr(_queryExecutor.Scalar_Data(_commandText))
                    Case "¿"
                        _commandText = "" & _accountKey & "" & typeCode
                        NB = CDbl(_queryExecutor.Scalar_Data(_commandText))
                        NA = 0
                    Case "Â"
                        _commandText = "" & _accountKey & "" & typeCode
                        NA = CDbl(_queryExecutor.Scalar_Data(_commandText))
                        NB = 0
                End Select
                _commandText = "Select  SUM(NAB)  From QRY_OPENING_#  Where (JWEIGH ='" & typeCode & "') And (BDATE<=#" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "#) And (ACODE =" & _customerKey & ") "
                SUM_NoD = CDbl(Format(ScalarToDouble(_queryExecutor.Scalar_Data(_commandText)), "")) + NB
                _commandText = "Select  SUM(NAA)  From QRY_OPENING_#  Where (JWEIGH ='" & typeCode & "') And (BDATE<=#" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "#) And (ACODE =" & _customerKey & ") "
                SUM_NoC = CDbl(Format(ScalarToDouble(_queryExecutor.Scalar_Data(_commandText)), "")) + NA
                If SUM_NoD > SUM_NoC Then
                    SUM_NoD = SUM_NoD - SUM_NoC
                    SUM_NoC = 0
                End If
                If SUM_NoC > SUM_NoD Then
                    SUM_NoC = SUM_NoC - SUM_NoD
                    SUM_NoD = 0
                End If
                If SUM_NoD = SUM_NoC Then
                    SUM_NoD = 0
                    SUM_NoC = 0
                End If
            End If
            ' The two scalar queries give this row's debit and then its credit. Both results go
            ' straight through CDbl, so each query must return a numeric value.
            _commandText = "" & typeCode & "" & Format(_mainData.Tables(0).Rows(R).Item(""), AppSettings.DateFormat) & ""
            NoD1 = CDbl(Format(CDbl(_queryExecutor.Scalar_Data(_commandText)), ""))
            _commandText = "" & typeCode & "" & Format(_mainData.Tables(0).Rows(R).Item(""), AppSettings.DateFormat) & ""
            NoC1 = CDbl(Format(CDbl(_queryExecutor.Scalar_Data(_commandText)), ""))
            NoD = NoD + NoD1
            NoC = NoC + NoC1
            ' The closing balance nets opening plus movement on each side. With opening D = 400, a
            ' debit of 50 and a credit of 600, the sides are 450 against 600, giving BalanceC =
            ' 150 and BalanceD = 0.
            If SUM_NoD + NoD1 > SUM_NoC + NoC1 Then
                BalanceD = SUM_NoD + NoD1 - (SUM_NoC + NoC1)
                BalanceC = 0
            End If
            If SUM_NoC + NoC1 > SUM_NoD + NoD1 Then
                BalanceC = SUM_NoC + NoC1 - (SUM_NoD + NoD1)
                BalanceD = 0
            End If
            If SUM_NoD + NoD1 = SUM_NoC + NoC1 Then
                BalanceD = 0
                BalanceC = 0
            End If
            PrintLine(BN, Space(5) & AppSettings.PadText(CStr(_mainData.Tables(0).Rows(R).Item(1)), 10, False) & "" & AppSettings.PadText(Format(SUM_NoD, ""), 17, True) & "" & AppSettings.PadText(Format(SUM_NoC, ""), 16, True) & "" & AppSettings.PadText(Format(NoD1, ""), 17, True) & "" & AppSettings.PadText(Format(NoC1, ""), 17, True) & "" & AppSettings.PadText(Format(BalanceD, ""), 17, True) & "" & AppSettings.PadText(Format(BalanceC, ""), 16, True))
            P = P + 1
            If P > 65 Then
                WriteReportStyle(BN, PageCount)
                PageCount = PageCount + 1
                P = 13
            End If
            PrintLine(BN, "")
            P = P + 1
            If P > 65 Then
                WriteReportStyle(BN, PageCount)
                PageCount = PageCount + 1
                P = 13
            End If
            ' Carries the closing balance forward as the next row's opening balance, while NoD and
            ' NoC keep the raw movements for the final totals.
            SUM_NoD = BalanceD
            SUM_NoC = BalanceC
            ' These closing lines do not advance P, so they never trigger a page break even at the
            ' bottom of a page.
            If R = _mainData.Tables(0).Rows.Count - 1 Then
                PrintLine(BN, Space(5) & "")
                P = P + 1
                If P > 65 Then
                    WriteReportStyle(BN, PageCount)
                    PageCount = PageCount + 1
                    P = 13
                End If
                PrintLine(BN, Space(53) & AppSettings.PadText(Format(NoD, ""), 18, True) & "" & AppSettings.PadText(Format(NoC, ""), 18, True))
                PrintLine(BN, Space(5) & "")
            End If
        Next
        Finally
            FileClose(BN)
        End Try
        If OpenModeCombo.SelectedIndex = 0 Then Shell("NOTEPAD.EXE " & RM, AppWinStyle.MaximizedFocus)
        If OpenModeCombo.SelectedIndex = 1 Then Shell("RUNDLL32 C:\WINDOWS\SYSTEM32\SHELL32.DLL,ShellExec_RunDLL " & RM & "", AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' Writes a balance-report page header. PageCount is passed by value, so the increment here
    ''' affects only the printed number and the caller must advance its own counter. The first call
    ''' (0) starts without a page break. Later calls first close the previous page with a rule and a
    ''' form feed, Chr(12).
    ''' </summary>
    Public Sub WriteReportStyle(ByVal BN As Integer, ByVal PageCount As Integer)
        If PageCount = 0 Then
            PageCount = PageCount + 1
            PrintLine(BN, Chr(18))
            PrintLine(BN, Space(5) & Strings.Left(AppSettings.CompanyName, 80))
            ' Throws if ResultGrid has no current row.
            PrintLine(BN, Space(5) & ResultGrid.CurrentRow.Cells("").Value)
            PrintLine(BN, Chr(15))
            ' Both dates use the short-date form in a 50-column field, with the page number
            ' right-aligned in 70 columns. The second call receives 1 and prints 2.
            PrintLine(BN, Space(5) & AppSettings.PadText("" & FromDatePicker.Value.ToShortDateString() & "" & ToDatePicker.Value.ToShortDateString(), 50, False) & AppSettings.PadText("" & PageCount, 70, True))
            PrintLine(BN, Space(5) & StrDup(123, ""))
            PrintLine(BN, Space(5) & "")
            PrintLine(BN, Space(5) & "")
            PrintLine(BN, Space(5) & StrDup(123, ""))
        Else
            PrintLine(BN, Space(5) & StrDup(123, ""))
            PrintLine(BN, Chr(12))
            PageCount = PageCount + 1
            PrintLine(BN, Chr(18))
            PrintLine(BN, Space(5) & Strings.Left(AppSettings.CompanyName, 80))
            PrintLine(BN, Space(5) & ResultGrid.CurrentRow.Cells("").Value)
            PrintLine(BN, Chr(15))
            PrintLine(BN, Space(5) & AppSettings.PadText("" & FromDatePicker.Value.ToShortDateString() & "" & ToDatePicker.Value.ToShortDateString(), 50, False) & AppSettings.PadText("" & PageCount, 70, True))
            PrintLine(BN, "")
            PrintLine(BN, Space(5) & StrDup(123, ""))
            PrintLine(BN, Space(5) & "")
            PrintLine(BN, Space(5) & "")
            PrintLine(BN, Space(5) & StrDup(123, ""))
        End If
    End Sub
End Class

' Writes a plain-text vehicle statement for the vehicle selected in the result grid, then opens it
' in an external editor. GenerateReport reads the selected vehicle id and writes the file through
' VB file-number I/O. It queries the vehicle, then its transaction rows, and keeps running amount
' and debit totals seeded from two text boxes. Whenever the shared line counter passes 65 it calls
' WritePageHeader4; that method takes the page number by value, so GenerateReport must increment
' its own pageNo after each call. Both methods read the grid's current row and the date pickers,
' so a row must stay selected while the report runs.
Partial Public Class ReportForm
    Inherits Form

    Public Sub GenerateReport()

        ' Starting above the 65-line limit makes the first check below write the first-page header
        ' before anything else. After each header the counter is reset to 13, so a page body holds
        ' 53 counted lines (14 through 66) before the next header is written.
        Dim lineCount As Integer = 66
        ' Zero tells WritePageHeader4 to write the first header without a preceding form feed. The
        ' caller increments this after every header call because the callee only changes its own
        ' copy.
        Dim pageNo As Integer = 0
        ' Throws if the grid has no current row; since this runs before FileOpen, no file is
        ' created in that case.
        Dim vehicleId As Integer = CInt(_resultGrid.CurrentRow.Cells("VehicleID").Value)
        ' FreeFile returns an unused file number, which every PrintLine here and in
        ' WritePageHeader4 shares.
        Dim fileNo As Integer = FreeFile()
        ' Every run uses the same file name in the startup folder, and OpenMode.Output replaces
        ' its previous contents.
        Dim reportFile As String = Application.StartupPath & "\~printDtls.txt"

        FileOpen(fileNo, reportFile, OpenMode.Output)
        ' The Finally block closes the file even if a query or conversion throws; the editor
        ' launch after it is then skipped because the exception propagates.
        Try

        If lineCount > 65 Then
            WritePageHeader4(fileNo, pageNo)
            pageNo = pageNo + 1
            lineCount = 13
        End If

        ' Cleared before filling so rows from an earlier run don't carry into this one.
        SourceDataSet18.Clear()

        ' The date range is formatted into the SELECT as literal DateFrom and DateTo columns, so
        ' each vehicle row carries the range that the transaction query later reads back.
        _commandText = "SELECT     VehicleRegNo, '" & Format(FromDatePicker.Value, AppSettings.DateFormat) &
                       "' as DateFrom, '" & Format(ToDatePicker.Value, AppSettings.DateFormat) &
                       "' as DateTo FROM Vehicle Where VehicleID In (" & vehicleId &
                       "" & vehicleId &
                       ") Order by VehicleRegNo"

        _queryExecutor.FillDataSet(_commandText, SourceDataSet18)

        ' Val reads the leading number of each text box and yields 0 for blank or non-numeric
        ' text, so both opening totals default to zero. These two values then act as running
        ' totals for every transaction line.
        Dim amountTotal As Double = Val(AmountTextBox.Text)
        Dim debitTotal As Double = Val(DebitTextBox.Text)

        For rowIndex As Integer = 0 To SourceDataSet18.Tables(0).Rows.Count - 1

            ' The opening variation is printed once, before the first vehicle. Example: amount 500
            ' and debit 300 prints 200 marked Negative, amount 300 and debit 500 prints 200 marked
            ' Positive, and equal totals print the zero difference with no mark.
            If rowIndex = 0 Then

                If amountTotal > debitTotal Then
                    PrintLine(fileNo, Space(5) & "Variation: " & AppSettings.PadText(Format(amountTotal - debitTotal, ""), 26, True) & "(Negative)")
                End If

                If debitTotal > amountTotal Then
                    PrintLine(fileNo, Space(5) & "Variation: " & AppSettings.PadText(Format(debitTotal - amountTotal, ""), 26, True) & "(Positive)")
                End If

                If amountTotal = debitTotal Then
                    PrintLine(fileNo, Space(5) & "Variation: " & AppSettings.PadText(Format(amountTotal - debitTotal, ""), 26, True))
                End If

                ' Each printed line is counted and checked at once, so a header can fall between
                ' any two body lines.
                lineCount = lineCount + 1
                If lineCount > 65 Then
                    WritePageHeader4(fileNo, pageNo)
                    pageNo = pageNo + 1
                    lineCount = 13
                End If

            End If

            ' A blank line separates vehicles and counts toward the page like any other line.
            PrintLine(fileNo, "")

            lineCount = lineCount + 1
            If lineCount > 65 Then
                WritePageHeader4(fileNo, pageNo)
                pageNo = pageNo + 1
                lineCount = 13
            End If

            PrintLine(fileNo, Space(5) & "Vehicle: " & SourceDataSet18.Tables(0).Rows(rowIndex).Item("VehicleRegNo") & "")

            lineCount = lineCount + 1
            If lineCount > 65 Then
                WritePageHeader4(fileNo, pageNo)
                pageNo = pageNo + 1
                lineCount = 13
            End If

            ' Cleared for each vehicle so its transaction list starts empty.
            SourceDataSet19.Clear()

            ' The command combines the vehicle row's DateFrom, formatted with the shared date
            ' format, with the selected vehicle id. The loop below reads the resulting rows by the
            ' columns VehicleID, Duration, DateTimeStart, DateTimeEnd, Description and Reference.
            _commandText = "" & Format(SourceDataSet18.Tables(0).Rows(rowIndex).Item("DateFrom"), AppSettings.DateFormat) &
                           "' as DateTo FROM Vehicle Where VehicleID In (" & vehicleId &
                           "" & vehicleId &
                           ""

            _queryExecutor.FillDataSet(_commandText, SourceDataSet19)

            For txnIndex As Integer = 0 To SourceDataSet19.Tables(0).Rows.Count - 1

                ' A scalar lookup keyed by the row's VehicleID classifies the row. A non-empty
                ' result takes the first branch, where Duration may be added to amountTotal, and
                ' an empty result takes the Else branch, which adds it to debitTotal.
                _commandText = "" & Val(SourceDataSet19.Tables(0).Rows(txnIndex).Item("VehicleID"))
                Dim entryType As String = CStr(_queryExecutor.ExecuteScalar(_commandText))

                If entryType <> "" Then

                    If entryType = "" Then

                        ' The total is updated before printing, so the balance column shows the
                        ' balance after this row.
                        amountTotal += Val(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Duration"))

                        ' Only one of the three comparisons can hold, so one line is printed per
                        ' row. The balance column always shows the size of the difference with no
                        ' sign.
                        If amountTotal > debitTotal Then

                            ' Dates are cut to 9 characters each and the description is padded to
                            ' 10. Then 14 spaces push Duration into the second amount column
                            ' (width 15), followed by the balance (width 15) and the reference cut
                            ' to 48.
                            PrintLine(fileNo, Space(5) &
                                      AppSettings.PadText(Strings.Left(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("DateTimeStart")), 9), 9, False) & "" &
                                      AppSettings.PadText(Strings.Left(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("DateTimeEnd")), 9), 9, False) & "" &
                                      AppSettings.PadText(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Description")), 10, False) & "" &
                                      Space(14) & "" &
                                      AppSettings.PadText(Format(Val(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Duration")), ""), 15, True) & "" &
                                      AppSettings.PadText(Format(amountTotal - debitTotal, ""), 15, True) & "" &
                                      AppSettings.PadText(Strings.Left(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Reference")), 48), 48, False))

                            lineCount = lineCount + 1
                            If lineCount > 65 Then
                                WritePageHeader4(fileNo, pageNo)
                                pageNo = pageNo + 1
                                lineCount = 13
                            End If

                        End If

                        If debitTotal > amountTotal Then

                            PrintLine(fileNo, Space(5) &
                                      AppSettings.PadText(Strings.Left(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("DateTimeStart")), 9), 9, False) & "" &
                                      AppSettings.PadText(Strings.Left(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("DateTimeEnd")), 9), 9, False) & "" &
                                      AppSettings.PadText(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Description")), 10, False) & "" &
                                      Space(14) & "" &
                                      AppSettings.PadText(Format(Val(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Duration")), ""), 15, True) & "" &
                                      AppSettings.PadText(Format(debitTotal - amountTotal, ""), 15, True) & "" &
                                      AppSettings.PadText(Strings.Left(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Reference")), 48), 48, False))

                            lineCount = lineCount + 1
                            If lineCount > 65 Then
                                WritePageHeader4(fileNo, pageNo)
                                pageNo = pageNo + 1
                                lineCount = 13
                            End If

                        End If

                        If amountTotal = debitTotal Then

                            PrintLine(fileNo, Space(5) &
                                      AppSettings.PadText(Strings.Left(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("DateTimeStart")), 9), 9, False) & "" &
                                      AppSettings.PadText(Strings.Left(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("DateTimeEnd")), 9), 9, False) & "" &
                                      AppSettings.PadText(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Description")), 10, False) & "" &
                                      Space(14) & "" &
                                      AppSettings.PadText(Format(Val(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Duration")), ""), 15, True) & "" &
                                      AppSettings.PadText(Format(amountTotal - debitTotal, ""), 15, True) & "" &
                                      AppSettings.PadText(Strings.Left(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Reference")), 48), 48, False))

                            lineCount = lineCount + 1
                            If lineCount > 65 Then
                                WritePageHeader4(fileNo, pageNo)
                                pageNo = pageNo + 1
                                lineCount = 13
                            End If

                        End If

                    End If

                Else

                    ' Debit rows add their Duration to debitTotal before printing. Example: amount
                    ' 500, debit 300 and Duration 100 give a debit total of 400, so the first
                    ' comparison holds and a balance of 100 is printed.
                    debitTotal += Val(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Duration"))

                    If amountTotal > debitTotal Then

                        ' Here Duration is padded to 14 in the first amount column and followed by
                        ' 15 spaces, the reverse of the amount layout. Both layouts span 29
                        ' characters, so debit and amount figures sit in separate columns while
                        ' the balance stays aligned.
                        PrintLine(fileNo, Space(5) &
                                  AppSettings.PadText(Strings.Left(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("DateTimeStart")), 9), 9, False) & "" &
                                  AppSettings.PadText(Strings.Left(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("DateTimeEnd")), 9), 9, False) & "" &
                                  AppSettings.PadText(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Description")), 10, False) & "" &
                                  AppSettings.PadText(Format(Val(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Duration")), ""), 14, True) & "" &
                                  Space(15) & "" &
                                  AppSettings.PadText(Format(amountTotal - debitTotal, ""), 15, True) & "" &
                                  AppSettings.PadText(Strings.Left(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Reference")), 48), 48, False))

                        lineCount = lineCount + 1
                        If lineCount > 65 Then
                            WritePageHeader4(fileNo, pageNo)
                            pageNo = pageNo + 1
                            lineCount = 13
                        End If

                    End If

                    If debitTotal > amountTotal Then

                        PrintLine(fileNo, Space(5) &
                                  AppSettings.PadText(Strings.Left(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("DateTimeStart")), 9), 9, False) & "" &
                                  AppSettings.PadText(Strings.Left(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("DateTimeEnd")), 9), 9, False) & "" &
                                  AppSettings.PadText(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Description")), 10, False) & "" &
                                  AppSettings.PadText(Format(Val(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Duration")), ""), 14, True) & "" &
                                  Space(15) & "" &
                                  AppSettings.PadText(Format(debitTotal - amountTotal, ""), 15, True) & "" &
                                  AppSettings.PadText(Strings.Left(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Reference")), 48), 48, False))

                        lineCount = lineCount + 1
                        If lineCount > 65 Then
                            WritePageHeader4(fileNo, pageNo)
                            pageNo = pageNo + 1
                            lineCount = 13
                        End If

                    End If

                    If amountTotal = debitTotal Then

                        PrintLine(fileNo, Space(5) &
                                  AppSettings.PadText(Strings.Left(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("DateTimeStart")), 9), 9, False) & "" &
                                  AppSettings.PadText(Strings.Left(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("DateTimeEnd")), 9), 9, False) & "" &
                                  AppSettings.PadText(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Description")), 10, False) & "" &
                                  AppSettings.PadText(Format(Val(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Duration")), ""), 14, True) & "" &
                                  Space(15) & "" &
                                  AppSettings.PadText(Format(amountTotal - debitTotal, ""), 15, True) & "" &
                                  AppSettings.PadText(Strings.Left(CStr(SourceDataSet19.Tables(0).Rows(txnIndex).Item("Reference")), 48), 48, False))

                        lineCount = lineCount + 1
                        If lineCount > 65 Then
                            WritePageHeader4(fileNo, pageNo)
                            pageNo = pageNo + 1
                            lineCount = 13
                        End If

                    End If

                End If

            Next

        Next

        Finally
            ' Closing flushes the text so the editor launched below sees the complete report.
            FileClose(fileNo)
        End Try

        ' Index 0 opens the file in Notepad maximized and index 1 in WordPad; any other selection
        ' leaves the file written but not opened.
        If OpenModeCombo.SelectedIndex = 0 Then
            'dos type
            Shell("C:\windows\notepad.exe """ & reportFile & """", AppWinStyle.MaximizedFocus)
        End If

        If OpenModeCombo.SelectedIndex = 1 Then
            'ms word type
            Shell("wordpad.exe """ & reportFile & """ /t", AppWinStyle.NormalFocus)
        End If

    End Sub

    ''' <summary>
    ''' Writes the page break and title block; pageNo is the number of pages already started, and
    ''' the printed number is pageNo + 1. Example: called with 0 it prints page 1 with no form feed;
    ''' called with 1 it closes the previous page, then prints page 2.
    ''' </summary>
    Public Sub WritePageHeader4(ByVal fileNo As Integer, ByVal pageNo As Integer)

        ' The first page skips the closing rule and form feed because no page comes before it.
        If pageNo = 0 Then
            pageNo = pageNo + 1
            PrintLine(fileNo, Chr(18))
            ' If substitutes an empty string when CompanyName is Nothing, and Left limits the name
            ' to 80 characters.
            PrintLine(fileNo, Space(5) & Strings.Left(If(AppSettings.CompanyName, ""), 80))
            PrintLine(fileNo, Space(5) & _resultGrid.CurrentRow.Cells("VehicleRegNo").Value)
            PrintLine(fileNo, Chr(15))
            ' The date range fills a 50-wide left field and the page number is right-aligned in a
            ' 70-wide field, so with the 5-space indent the line spans 125 characters.
            PrintLine(fileNo, Space(5) & AppSettings.PadText("" & FromDatePicker.Value & "" & ToDatePicker.Value, 50, False) & AppSettings.PadText("" & pageNo, 70, True))
            PrintLine(fileNo, Space(5) & StrDup(131, "-"))
            PrintLine(fileNo, Space(5) & "")
            PrintLine(fileNo, Space(5) & StrDup(131, "-"))
            ' The first header takes eight lines; later headers take ten because of the closing
            ' rule and form feed.
            Exit Sub
        End If

        ' Closes the previous page with a rule, then Chr(12), the ASCII form feed, starts the next
        ' page.
        PrintLine(fileNo, Space(5) & StrDup(131, "-"))
        PrintLine(fileNo, Chr(12))
        ' Only the local copy changes; the caller keeps its own counter in step.
        pageNo = pageNo + 1
        PrintLine(fileNo, Chr(18))
        PrintLine(fileNo, Space(5) & Strings.Left(If(AppSettings.CompanyName, ""), 80))
        PrintLine(fileNo, Space(5) & _resultGrid.CurrentRow.Cells("VehicleRegNo").Value)
        PrintLine(fileNo, Chr(15))
        PrintLine(fileNo, Space(5) & AppSettings.PadText("" & FromDatePicker.Value & "" & ToDatePicker.Value, 50, False) & AppSettings.PadText("" & pageNo, 70, True))
        PrintLine(fileNo, Space(5) & StrDup(131, "-"))
        PrintLine(fileNo, Space(5) & "")
        PrintLine(fileNo, Space(5) & StrDup(131, "-"))

    End Sub

End Class

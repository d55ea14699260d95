' Builds two fixed-width text reports for the category picked in CategoryComboBox and the range
' between FromDatePicker and ToDatePicker, and writes each to its own file under the Output folder
' of AppPath. Each method first builds a query into the shared _commandText field and runs it
' through _queryExecutor into its own dataset. It then prints the rows with a page header, page
' breaks, a grand-total block and a footer. It closes the file, then opens it in Notepad or Excel
' according to OpenModeCombo. The methods share only _commandText, the form's controls and the
' AppSettings helpers, so either can run on its own.
Partial Public Class ReportForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the first report to Output\Export_BB.txt: one line per dataset row, with running sums
    ''' of the four amount columns printed as a totals block after the last row.
    ''' </summary>
    Public Sub PrintReport()
        Dim numberRecInPage As Integer = 0
        Dim pageCount As Integer = 0
        Dim newPage As Boolean = True
        ' FreeFile returns a file number not in use, so this handle cannot clash with another file
        ' the program has open through the same Visual Basic file functions.
        Dim numberFile As Integer = FreeFile()
        Dim filePath As String = AppPath & "Output\Export_BB.txt"
        ' OpenMode.Output creates the file or truncates it, so each run replaces the previous
        ' export. The call sits before Try, so if opening fails there is no number for Finally to
        ' close.
        FileOpen(numberFile, filePath, OpenMode.Output)
        Try
        Dim numberRecord As Integer

        ' Emptying the dataset first means Tables(0) starts with no rows before this query's rows
        ' are loaded.
        SourceDataSet15.Clear()

        ' Doubling every apostrophe in the category text keeps a quote in the name from ending the
        ' SQL string literal early. Both dates use AppSettings.DateFormat, the same format used
        ' for the print date in the header.
        _commandText = "" & Replace(CategoryComboBox.Text, "'", "''") & "" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "" & Format(ToDatePicker.Value, AppSettings.DateFormat) & ""

        _queryExecutor.Fill_Dataset(_commandText, SourceDataSet15)
        ' This holds the last row index, not the count. With no rows it is -1, so the loop never
        ' runs and no page header is written. The file then holds only the totals block with zero
        ' sums and the footer.
        numberRecord = SourceDataSet15.Tables(0).Rows.Count - 1
        ' These sums run across all pages and are printed once after the loop, not per page.
        Dim sumTon, sumTkg, sumHHT, sumsum As Double
        sumTon = 0
        sumTkg = 0
        sumHHT = 0
        sumsum = 0

        For Icount As Integer = 0 To numberRecord
            ' The header is written only when a page starts: before the first row, and after a
            ' page break has set newPage.
            If newPage = True Then
                pageCount = pageCount + 1
                PrintLine(numberFile, Chr(18))
                PrintLine(numberFile, AppSettings.CenterText("", 166))
                ' The page number is "00000" followed by the count, so page 3 prints as 000003 and
                ' page 12 as 0000012 before padding to 15 columns.
                PrintLine(numberFile, Space(15) & AppSettings.CenterText("", 136) & AppSettings.PadText("00000" & CStr(pageCount), 15, True))
                PrintLine(numberFile, AppSettings.CenterText("", 166))
                PrintLine(numberFile, "" & CategoryComboBox.Text & "")
                PrintLine(numberFile, "")
                PrintLine(numberFile, "")
                PrintLine(numberFile, "" & AppSettings.UserName & "")
                PrintLine(numberFile, "" & FromDatePicker.Text & "" & ToDatePicker.Text)
                PrintLine(numberFile, "")
                PrintLine(numberFile, "" & Format(Now.Date, AppSettings.DateFormat))
                PrintLine(numberFile, StrDup(166, "-"))
                PrintLine(numberFile, "")
                PrintLine(numberFile, "")
                PrintLine(numberFile, StrDup(166, "-"))
                PrintLine(numberFile, "")
                PrintLine(numberFile, "")
                PrintLine(numberFile, StrDup(166, "-"))
                newPage = False
                ' The line counter restarts at 16 rather than 0, so the header lines count against
                ' the page capacity checked after each row.
                numberRecInPage = 16
            End If
            newPage = False
            ' Each field is cut with Strings.Left to its column width and then padded to that
            ' width, which keeps columns aligned whatever the text length. The PadText flag is
            ' True for the number and amount columns and False for the text columns. CStr throws
            ' on a DBNull value, so the columns read with CStr must hold values.
            PrintLine(numberFile, AppSettings.PadText(CStr(Icount + 1), 3, True) & "" &
                      AppSettings.PadText(CStr(SourceDataSet15.Tables(0).Rows(Icount).Item("Vehicle_No")), 8, False) & "" &
                      AppSettings.PadText(CStr(SourceDataSet15.Tables(0).Rows(Icount).Item("Tot_Kg")), 10, True) & "" &
                      AppSettings.PadText(Strings.Left(CStr(SourceDataSet15.Tables(0).Rows(Icount).Item("")), 40), 40, False) & "" &
                      AppSettings.PadText(Strings.Left(CStr(SourceDataSet15.Tables(0).Rows(Icount).Item("")), 26), 26, False) &
                      Space(12) &
                      AppSettings.PadText(Format(Val(SourceDataSet15.Tables(0).Rows(Icount).Item("Tot_Kg")), ""), 14, True) & "" &
                      AppSettings.PadText(Format(Val(SourceDataSet15.Tables(0).Rows(Icount).Item("TKGS")), ""), 12, True) & "" &
                      AppSettings.PadText(Format(Val(SourceDataSet15.Tables(0).Rows(Icount).Item("HHT")), ""), 12, True) & "" &
                      AppSettings.PadText(Format(Val(SourceDataSet15.Tables(0).Rows(Icount).Item("")), ""), 12, True))
            numberRecInPage = numberRecInPage + 1

            '*********** Cong don ***********
            sumTon += Val(SourceDataSet15.Tables(0).Rows(Icount).Item("Tot_Kg"))
            ' Val turns each value into a Double, and text that does not start with a number
            ' becomes 0. The same columns are read here as in the printed line, so each total
            ' matches the column above it.
            sumTkg += Val(SourceDataSet15.Tables(0).Rows(Icount).Item("TKGS"))
            sumHHT += Val(SourceDataSet15.Tables(0).Rows(Icount).Item("HHT"))
            sumsum += Val(SourceDataSet15.Tables(0).Rows(Icount).Item(""))

            '******* In ket qua ***********
            If numberRecInPage > 65 Then
                ' The counter starts at 16 and the break fires once it passes 65, so a full page
                ' holds 50 rows (16 + 50 = 66). Only newPage is set here; the counter is reset
                ' when the next row prints a header. If the last row triggers a break, the totals
                ' below start the new page without a header.
                PrintLine(numberFile, StrDup(190, ChrW(&H1A)))
                PrintLine(numberFile, Chr(&HC))
                newPage = True
            End If
        Next

        ' This rule line, the totals line and the closing rule are built from the same blank
        ' leading columns, so their amount fields line up with each other.
        PrintLine(numberFile, AppSettings.PadText("", 5, True) & "" &
                  AppSettings.PadText("", 8, False) & "" &
                  AppSettings.PadText("", 10, True) & "" &
                  AppSettings.PadText("", 40, False) & "" &
                  AppSettings.PadText("", 26, False) &
                  Space(12) &
                  AppSettings.PadText(StrDup(12, ChrW(&H1A)), 14, True) & "" &
                  AppSettings.PadText(StrDup(12, ChrW(&H1A)), 12, True) & "" &
                  AppSettings.PadText(StrDup(12, ChrW(&H1A)), 12, True) & "" &
                  AppSettings.PadText(StrDup(12, ChrW(&H1A)), 12, True))

        '******* Print Total Volume *********
        PrintLine(numberFile, AppSettings.PadText("", 5, True) & "" &
                  AppSettings.PadText("", 8, False) & "" &
                  AppSettings.PadText("", 10, True) & "" &
                  AppSettings.PadText("", 40, False) & "" &
                  AppSettings.PadText("", 38, True) &
                  AppSettings.PadText(Format(sumTon, ""), 14, True) & "" &
                  AppSettings.PadText(Format(sumTkg, ""), 12, True) & "" &
                  AppSettings.PadText(Format(sumHHT, ""), 12, True) & "" &
                  AppSettings.PadText(Format(sumsum, ""), 12, True))

        ' The totals line above uses one 38-wide field where this line uses a 26-wide field plus
        ' 12 spaces. Both come to 38, so the sums sit under these rule segments.
        PrintLine(numberFile, AppSettings.PadText("", 5, True) & "" &
                  AppSettings.PadText("", 8, False) & "" &
                  AppSettings.PadText("", 10, True) & "" &
                  AppSettings.PadText("", 40, False) & "" &
                  AppSettings.PadText("", 26, False) &
                  Space(12) &
                  AppSettings.PadText(StrDup(12, "-"), 14, True) & "" &
                  AppSettings.PadText(StrDup(12, "-"), 12, True) & "" &
                  AppSettings.PadText(StrDup(12, "-"), 12, True) & "" &
                  AppSettings.PadText(StrDup(12, "-"), 12, True))

        PrintLine(numberFile, "")
        PrintLine(numberFile, AppSettings.CenterText("", 166))
        PrintLine(numberFile, "")
        PrintLine(numberFile, "")
        PrintLine(numberFile, "")
        PrintLine(numberFile, "")
        ' The footer date is the picker's display text, not the AppSettings.DateFormat form used
        ' in the header.
        PrintLine(numberFile, "Issued in Ninh Binh on " & ToDatePicker.Text & " ")
        PrintLine(numberFile, "")

        Finally
            ' Finally closes the file even if the query or a PrintLine throws. The exception still
            ' propagates, so the viewer step below runs only after a complete write.
            FileClose(numberFile)
        End Try
        ' The viewer is started only after the file is closed, so it reads the finished report.
        ' Any index other than 0 or 1, including -1 with nothing selected, leaves the file written
        ' but not opened.
        Select Case OpenModeCombo.SelectedIndex
            Case 0 'Notepad
                Shell("notepad.exe " & filePath, AppWinStyle.MaximizedFocus)
            Case 1 'Excel
                Shell("excel.exe " & filePath & " /eb", AppWinStyle.NormalFocus)
        End Select
    End Sub

    ''' <summary>
    ''' Writes the second report to Output\Export_CG.txt with the same paging, totals and viewer
    ''' steps as PrintReport. The amount columns are charges, and the first of them is a unit charge
    ''' worked out for each row.
    ''' </summary>
    Public Sub PrintFlaggedReport()
        Dim numberRecInPage As Integer = 0
        Dim pageCount As Integer = 0
        Dim newPage As Boolean = True
        Dim numberFile As Integer = FreeFile()
        ' A separate file name lets both reports exist side by side without one overwriting the
        ' other.
        Dim filePath As String = AppPath & "Output\Export_CG.txt"
        FileOpen(numberFile, filePath, OpenMode.Output)
        Try
        Dim numberRecord As Integer

        SourceDataSet16.Clear()

        _commandText = "" & Replace(CategoryComboBox.Text, "'", "''") & "" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "" & Format(ToDatePicker.Value, AppSettings.DateFormat) & ""

        _queryExecutor.Fill_Dataset(_commandText, SourceDataSet16)
        numberRecord = SourceDataSet16.Tables(0).Rows.Count - 1

        ' unitCharge is declared outside the loop and is assigned per row by the Is_Single checks
        ' below.
        Dim unitCharge As Double = 0
        Dim totalUnitCharge As Double = 0
        Dim totalUnpack As Double = 0
        Dim totalCharge As Double = 0
        Dim totalHour As Double = 0
        For Icount As Integer = 0 To numberRecord
            If newPage = True Then
                pageCount = pageCount + 1
                PrintLine(numberFile, Chr(18))
                PrintLine(numberFile, AppSettings.CenterText("", 166))
                PrintLine(numberFile, Space(15) & AppSettings.CenterText("", 136) & AppSettings.PadText("00000" & CStr(pageCount), 15, True))
                PrintLine(numberFile, AppSettings.CenterText("", 166))
                PrintLine(numberFile, "" & CategoryComboBox.Text & "")
                PrintLine(numberFile, "")
                PrintLine(numberFile, "")
                PrintLine(numberFile, "" & AppSettings.UserName & "")
                PrintLine(numberFile, "" & FromDatePicker.Text & "" & ToDatePicker.Text)
                PrintLine(numberFile, "")
                PrintLine(numberFile, "" & Format(Now.Date, AppSettings.DateFormat))
                PrintLine(numberFile, StrDup(166, "-"))
                PrintLine(numberFile, "")
                PrintLine(numberFile, "")
                PrintLine(numberFile, StrDup(166, "-"))
                PrintLine(numberFile, "")
                PrintLine(numberFile, "")
                PrintLine(numberFile, StrDup(166, "-"))
                newPage = False
                numberRecInPage = 16
            End If
            newPage = False
            ' A single job charges only price B. Otherwise prices B through i are added together.
            ' For example, B = 100 and C = 20 with the rest 0 gives 120, and that 120 is both
            ' printed and added to totalUnitCharge.
            If SourceDataSet16.Tables(0).Rows(Icount).Item("Is_Single") = True Then
                unitCharge = Val(SourceDataSet16.Tables(0).Rows(Icount).Item("Cus_Price_B"))
            End If
            If SourceDataSet16.Tables(0).Rows(Icount).Item("Is_Single") = False Then
                unitCharge = Val(SourceDataSet16.Tables(0).Rows(Icount).Item("Cus_Price_B")) +
                             Val(SourceDataSet16.Tables(0).Rows(Icount).Item("Cus_Price_C")) +
                             Val(SourceDataSet16.Tables(0).Rows(Icount).Item("Cus_Price_D")) +
                             Val(SourceDataSet16.Tables(0).Rows(Icount).Item("Cus_Price_E")) +
                             Val(SourceDataSet16.Tables(0).Rows(Icount).Item("Cus_Price_F")) +
                             Val(SourceDataSet16.Tables(0).Rows(Icount).Item("Cus_Price_G")) +
                             Val(SourceDataSet16.Tables(0).Rows(Icount).Item("Cus_Price_H")) +
                             Val(SourceDataSet16.Tables(0).Rows(Icount).Item("Cus_Price_i"))
            End If

            ' Job_Date is converted to text and cut to its first 10 characters. Its exact content
            ' therefore depends on how the date converts under the current culture.
            PrintLine(numberFile, AppSettings.PadText(CStr(Icount + 1), 3, True) & "" &
                      AppSettings.PadText(Strings.Left(CStr(SourceDataSet16.Tables(0).Rows(Icount).Item("Job_Date")), 10), 10, False) & "" &
                      AppSettings.PadText(CStr(SourceDataSet16.Tables(0).Rows(Icount).Item("Tot_Kg")), 10, True) & "" &
                      AppSettings.PadText(Strings.Left(CStr(SourceDataSet16.Tables(0).Rows(Icount).Item("CCT")), 40), 40, False) & "" &
                      AppSettings.PadText(Strings.Left(CStr(SourceDataSet16.Tables(0).Rows(Icount).Item("POD_B")), 26), 26, False) &
                      Space(12) &
                      AppSettings.PadText(Format(unitCharge, ""), 14, True) & "" &
                      AppSettings.PadText(Format(Val(SourceDataSet16.Tables(0).Rows(Icount).Item("Cus_Unpack_Charge")), ""), 12, True) & "" &
                      AppSettings.PadText(Format(Val(SourceDataSet16.Tables(0).Rows(Icount).Item("Cus_Total_Charge")), ""), 12, True) & "" &
                      AppSettings.PadText(Format(Val(SourceDataSet16.Tables(0).Rows(Icount).Item("Cus_Supp_Charge")), ""), 12, True))
            numberRecInPage = numberRecInPage + 1
            '************** Total record ************
            totalUnitCharge += unitCharge
            ' These totals read the same columns as the printed line. Together with
            ' totalUnitCharge they form the totals block after the loop.
            totalUnpack += Val(SourceDataSet16.Tables(0).Rows(Icount).Item("Cus_Unpack_Charge"))
            totalCharge += Val(SourceDataSet16.Tables(0).Rows(Icount).Item("Cus_Total_Charge"))
            totalHour += Val(SourceDataSet16.Tables(0).Rows(Icount).Item("Cus_Supp_Charge"))
            '***************** Print *******************
            If numberRecInPage > 65 Then
                ' Same rule as the first report: 50 rows fit on a page after the 16-line header
                ' count.
                PrintLine(numberFile, StrDup(190, ChrW(&H1A)))
                PrintLine(numberFile, Chr(&HC))
                newPage = True
            End If
        Next

        ' The rule above the totals uses "~" for the first and last amount columns and "-" for the
        ' middle two. The closing rule below uses "-" throughout.
        PrintLine(numberFile, AppSettings.PadText("", 5, True) & "" &
                  AppSettings.PadText("", 8, False) & "" &
                  AppSettings.PadText("", 10, True) & "" &
                  AppSettings.PadText("", 40, False) & "" &
                  AppSettings.PadText("", 26, False) &
                  Space(12) &
                  AppSettings.PadText(StrDup(12, "~"), 14, True) & "" &
                  AppSettings.PadText(StrDup(12, "-"), 12, True) & "" &
                  AppSettings.PadText(StrDup(12, "-"), 12, True) & "" &
                  AppSettings.PadText(StrDup(12, "~"), 12, True))

        ' The 38-wide blank field matches the 26-wide field plus 12 spaces used by the rule lines,
        ' so the totals align under them.
        PrintLine(numberFile, AppSettings.PadText("", 5, True) & "" &
                  AppSettings.PadText("", 8, False) & "" &
                  AppSettings.PadText("", 10, True) & "" &
                  AppSettings.PadText("", 40, False) & "" &
                  AppSettings.PadText("", 38, True) &
                  AppSettings.PadText(Format(totalUnitCharge, ""), 14, True) & "" &
                  AppSettings.PadText(Format(totalUnpack, ""), 12, True) & "" &
                  AppSettings.PadText(Format(totalCharge, ""), 12, True) & "" &
                  AppSettings.PadText(Format(totalHour, ""), 12, True))

        PrintLine(numberFile, AppSettings.PadText("", 5, True) & "" &
                  AppSettings.PadText("", 8, False) & "" &
                  AppSettings.PadText("", 10, True) & "" &
                  AppSettings.PadText("", 40, False) & "" &
                  AppSettings.PadText("", 26, False) &
                  Space(12) &
                  AppSettings.PadText(StrDup(12, "-"), 14, True) & "" &
                  AppSettings.PadText(StrDup(12, "-"), 12, True) & "" &
                  AppSettings.PadText(StrDup(12, "-"), 12, True) & "" &
                  AppSettings.PadText(StrDup(12, "-"), 12, True))

        PrintLine(numberFile, "")
        PrintLine(numberFile, AppSettings.CenterText("", 166))
        PrintLine(numberFile, "")
        PrintLine(numberFile, "")
        PrintLine(numberFile, "")
        PrintLine(numberFile, "")
        ' As in the first report, the footer shows the end date as displayed in the picker.
        PrintLine(numberFile, "Issued in Ninh Binh on " & ToDatePicker.Text & " ")
        PrintLine(numberFile, "")

        Finally
            ' Closing here happens on both success and failure. On failure, the viewer step is
            ' skipped because the exception leaves the method.
            FileClose(numberFile)
        End Try
        ' Index 0 opens Notepad and index 1 opens Excel with the file path. Any other value
        ' launches nothing.
        Select Case OpenModeCombo.SelectedIndex
            Case 0 'Notepad
                Shell("notepad.exe " & filePath, AppWinStyle.MaximizedFocus)
            Case 1 'Excel
                Shell("excel.exe " & filePath & " /eb", AppWinStyle.NormalFocus)
        End Select
    End Sub
End Class

' Produces a stock movement report for the date range on the form, either as fixed-width text
' written to a file and opened through the shell, or as a Crystal Reports document shown in the
' ReportConfig viewer. Each path builds a filter string into the shared _commandText field from
' the date pickers and, where set, the category or memo combo text, then has _queryExecutor fill a
' data set. The text exports paginate by counting printed lines in vCount and start a new page
' once the count passes 65. ExportTextReport leaves its page headers to WritePageHeader2, while
' ExportDetailedReport prints its own header inline. Both text exports write the same output path,
' and OpenMode.Output truncates it, so each run replaces the previous file.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class ReportForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one detail line plus one blank spacer line per row, then three closing lines carrying
    ''' the running totals, and finally opens the file according to OpenModeCombo.
    ''' </summary>
    Public Sub ExportTextReport()

        ' Starting above 65 makes the first row print a page header before anything else. With no
        ' rows the loop is skipped, and the check after the first closing line fires instead, so
        ' the header lands between the closing lines.
        Dim vCount As Integer = 66
        ' Counts the headers written so far. It is passed to WritePageHeader2 before being
        ' incremented, so the header shows nPage + 1 as the page number.
        Dim nPage As Integer = 0
        ' The handle is opened before the Try, so the Finally block only ever closes a file that
        ' was actually opened.
        Dim nFile As Integer = FreeFile()
        Dim sFileName As String = Application.StartupPath & "\ExcelReport\BaoCaoNhapXuatTon.xls"
        FileOpen(nFile, sFileName, OpenMode.Output)
        Try

        ' ExportData is a shared field, so it is cleared first; otherwise a refill could leave
        ' rows from an earlier run in the table.
        ExportData.Clear()
        ' Both dates are formatted with AppSettings.DateFormat and wrapped in single quotes inside
        ' the filter text handed to FillDataSet.
        _commandText = String.Concat("ngayfrom='", Format(FromDatePicker.Value, AppSettings.DateFormat), "' and ngayto='", Format(ToDatePicker.Value, AppSettings.DateFormat), "'")
        _queryExecutor.FillDataSet(_commandText, ExportData)
        ' This is -1 for an empty result, so the loop body never runs.
        Dim lastIndex As Integer = ExportData.Tables(0).Rows.Count - 1
        Dim tong1 As Double = 0
        Dim tong2 As Double = 0
        Dim tongThanhTien As Double = 0

        For i As Integer = 0 To lastIndex
            ' Trace: the header resets vCount to 13 and each row adds 2, so after 26 rows vCount
            ' is 65. Row 27 passes this check, prints its detail line (66), and then gets a header
            ' before its spacer line.
            If vCount > 65 Then
                WritePageHeader2(nFile, nPage)
                nPage += 1
                vCount = 13
            End If
            'In chi tiet
            PrintLine(nFile, AppSettings.PadText(CStr(ExportData.Tables(0).Rows(i).Item("ngay")), 7, False) _
                        & "" & AppSettings.PadText(Strings.Left(CStr(ExportData.Tables(0).Rows(i).Item("sttdk")), 10), 10, False) _
                        & "" & AppSettings.PadText(CStr(ExportData.Tables(0).Rows(i).Item("Tengoi")), 10, False) _
                        & "" & AppSettings.PadText(Strings.Left(CStr(ExportData.Tables(0).Rows(i).Item("Tentenhhdv")), 34), 34, False) _
                        & "" & AppSettings.PadText(Strings.Left(CStr(ExportData.Tables(0).Rows(i).Item("ma_vttb")), 42), 42, False) _
                        & "" & AppSettings.PadText(Format(Val(ExportData.Tables(0).Rows(i).Item("Donvitinh")), ""), 10, True) _
                        & "" & AppSettings.PadText(Format(Val(ExportData.Tables(0).Rows(i).Item("soluong")), ""), 7, True) _
                        & "" & AppSettings.PadText(Format(Val(ExportData.Tables(0).Rows(i).Item("noidung")), ""), 12, True) _
                        & "" & AppSettings.PadText(Format(Val(ExportData.Tables(0).Rows(i).Item("canthanhtien")), ""), 8, True))

            ' A page break is checked after every single printed line, so a header can fall
            ' between a row's detail line and its spacer.
            vCount = vCount + 1
            If vCount > 65 Then
                WritePageHeader2(nFile, nPage)
                nPage += 1
                vCount = 13
            End If
            tong1 += Val(ExportData.Tables(0).Rows(i).Item(""))
            tong2 += Val(ExportData.Tables(0).Rows(i).Item(""))
            ' The total is built with Val, so a non-numeric cell adds 0 instead of throwing.
            tongThanhTien += Val(ExportData.Tables(0).Rows(i).Item("canthanhtien"))
            PrintLine(nFile, "")
            vCount = vCount + 1
            If vCount > 65 Then
                WritePageHeader2(nFile, nPage)
                nPage += 1
                vCount = 13
            End If
        Next

        'In Tong
        PrintLine(nFile, AppSettings.PadText("", 7, False) _
                      & "" & AppSettings.PadText("", 10, False) _
                      & "" & AppSettings.PadText("", 10, False) _
                      & "" & AppSettings.PadText("", 34, False) _
                      & "" & AppSettings.PadText("", 42, False) _
                      & "" & StrDup(10, "") _
                      & "" & AppSettings.PadText("", 7, True) _
                      & "" & StrDup(12, "") _
                      & "" & StrDup(8, ""))
        ' Only the first two closing lines are followed by a page check. The third is written even
        ' past the 65-line limit.
        vCount = vCount + 1
        If vCount > 65 Then
            WritePageHeader2(nFile, nPage)
            nPage += 1
            vCount = 13
        End If

        ' Uses the same column widths as the detail line, so the totals sit under their columns.
        PrintLine(nFile, AppSettings.PadText("", 7, False) _
                      & "" & AppSettings.PadText("", 10, False) _
                      & "" & AppSettings.PadText("", 10, False) _
                      & "" & AppSettings.PadText("", 34, False) _
                      & "" & AppSettings.PadText("", 42, False) _
                      & "" & AppSettings.PadText(Format(Val(tong1), ""), 10, True) _
                      & "" & AppSettings.PadText("", 7, True) _
                      & "" & AppSettings.PadText(Format(Val(tong2), ""), 12, True) _
                      & "" & AppSettings.PadText(Format(Val(tongThanhTien), ""), 8, True))
        vCount = vCount + 1
        If vCount > 65 Then
            WritePageHeader2(nFile, nPage)
            nPage += 1
            vCount = 13
        End If

        PrintLine(nFile, AppSettings.PadText("", 7, False) _
                 & "" & AppSettings.PadText("", 10, False) _
                 & "" & AppSettings.PadText("", 10, False) _
                 & "" & AppSettings.PadText("", 34, False) _
                 & "" & AppSettings.PadText("", 42, False) _
                 & "" & StrDup(10, "") _
                 & "" & AppSettings.PadText("", 7, True) _
                 & "" & StrDup(12, "") _
                 & "" & StrDup(8, ""))
        Finally
            ' Closing in Finally releases the handle even when the query or a write throws. In
            ' that case the exception propagates and the Shell calls below are skipped.
            FileClose(nFile)
        End Try

        ' Selection 0 opens the file maximized and 1 in a normal window. Any other selection
        ' leaves the file written but unopened.
        If OpenModeCombo.SelectedIndex = 0 Then
            Shell("" & sFileName, AppWinStyle.MaximizedFocus)
        End If
        If OpenModeCombo.SelectedIndex = 1 Then
            Shell("" & sFileName & "", AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' Copies the query result into a TypedDataSet, binds it to a freshly loaded ReportDocument,
    ''' sets three parameter fields, and hands the document to the ReportConfig form's viewer.
    ''' </summary>
    Public Sub ShowCrystalReport()
        Dim dtNhap As DataSet = CreateDataSet()
        _commandText = String.Concat("dateFrom='", Format(FromDatePicker.Value, AppSettings.DateFormat), "' and dateTo='", Format(ToDatePicker.Value, AppSettings.DateFormat), "'")
        If CategoryComboBox.Text <> "" Then
            ' Doubling apostrophes keeps the category text inside its quoted literal in the filter
            ' string.
            _commandText = String.Concat(_commandText, " and loaihoadon='", Replace(CategoryComboBox.Text, "'", "''"), "'")
        End If
        _queryExecutor.FillDataSet(_commandText, dtNhap)

        Dim reportData As New TypedDataSet()
        Dim report As ReportDocument
        Dim prmParams As ParameterValues
        Dim pdvType As ParameterDiscreteValue

        ' Copies cell by cell by column position, not by name. The source's column order must
        ' therefore match tbl00CT, and tbl00CT needs at least as many columns.
        For i As Integer = 0 To dtNhap.Tables(0).Rows.Count - 1
            reportData.ReportTables("tbl00CT").Rows.Add()
            For j As Integer = 0 To dtNhap.Tables(0).Columns.Count - 1
                ' Rows(i) refers to the row just added only while tbl00CT starts empty;
                ' pre-existing rows would shift the index.
                reportData.ReportTables("tbl00CT").Rows(i)(j) = dtNhap.Tables(0).Rows(i)(j)
            Next
        Next

        report = New ReportDocument()
        ' The report file path is derived by cutting the last nine characters off the startup
        ' folder path.
        report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "")
        report.SetDataSource(reportData)

        prmParams = New ParameterValues()
        pdvType = New ParameterDiscreteValue()
        ' A single discrete value object is reused for all three parameters, with its Value
        ' reassigned before each one.
        pdvType.Value = FromDatePicker.Value

        ' Each parameter follows the same sequence: take its CurrentValues, clear it, add the
        ' discrete value, and apply it back to the definition.
        Dim prdType As ParameterFieldDefinition = report.DataDefinition.ParameterFields("dateFrom")
        prmParams = prdType.CurrentValues
        prmParams.Clear()
        prmParams.Add(pdvType)
        prdType.ApplyCurrentValues(prmParams)

        pdvType.Value = FromDatePicker.Value
        Dim prdDateTo As ParameterFieldDefinition = report.DataDefinition.ParameterFields("dateTo")
        prmParams = prdDateTo.CurrentValues
        prmParams.Clear()
        prmParams.Add(pdvType)
        prdDateTo.ApplyCurrentValues(prmParams)

        pdvType.Value = ToDatePicker.Value
        ' dateOut receives the end date from ToDatePicker.
        Dim prdDateOut As ParameterFieldDefinition = report.DataDefinition.ParameterFields("dateOut")
        prmParams = prdDateOut.CurrentValues
        prmParams.Clear()
        prmParams.Add(pdvType)
        prdDateOut.ApplyCurrentValues(prmParams)

        ' Runs before the viewer is given the new document.
        ReleaseViewerReport()
        ' Goes through the default My.Forms instance, so the report appears in the one shared
        ' ReportConfig window.
        My.Forms.ReportConfig.ReportViewer.ReportSource = report
        My.Forms.ReportConfig.ReportViewer.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' nPage is ByVal, so the increment here only affects the printed number. Called with 0 it
    ''' prints page 1 with no leading page break; any other value prints a form feed first, then the
    ''' header numbered nPage + 1.
    ''' </summary>
    Public Sub WritePageHeader2(ByVal nFile As Integer, ByVal nPage As Integer)
        If nPage = 0 Then
            nPage += 1
            PrintLine(nFile, Chr(&H12))
            PrintLine(nFile, Strings.Left(AppSettings.CompanyName & "", 80))
            PrintLine(nFile, AppSettings.CompanyInfo & "")
            PrintLine(nFile, "")
            PrintLine(nFile, Chr(&HF))
            ' The date range is padded to 50 characters and the page number is right-aligned in
            ' the next 80.
            PrintLine(nFile, AppSettings.PadText("Từ ngày " & FromDatePicker.Value & "" & ToDatePicker.Value, 50, False) & AppSettings.PadText("" & nPage, 80, True))
            PrintLine(nFile, StrDup(155, ""))
            PrintLine(nFile, "")
            PrintLine(nFile, StrDup(155, ""))
            Return
        End If
        ' Chr(&HC) is the ASCII form feed, which ends the previous page before the repeated
        ' header.
        PrintLine(nFile, Chr(&HC))
        nPage += 1
        PrintLine(nFile, Chr(&H12))
        PrintLine(nFile, Strings.Left(AppSettings.CompanyName & "", 80))
        PrintLine(nFile, AppSettings.CompanyInfo & "")
        PrintLine(nFile, "")
        PrintLine(nFile, Chr(&HF))
        PrintLine(nFile, AppSettings.PadText("" & FromDatePicker.Value & "" & ToDatePicker.Value, 50, False) & AppSettings.PadText("" & nPage, 80, True))
        PrintLine(nFile, StrDup(155, ""))
        PrintLine(nFile, "")
        PrintLine(nFile, StrDup(155, ""))
    End Sub

    ''' <summary>
    ''' Writes a header, one line per row with many numeric columns, and a totals line between two
    ''' ruler lines. It then appends the output of WriteDetailLines and WriteSummaryLines before
    ''' closing and opening the file.
    ''' </summary>
    Public Sub ExportDetailedReport()

        Dim vCount As Integer = 0
        Dim nPage As Integer = 0
        ' When True, the next row is preceded by a new page header. It starts True so the first
        ' row gets one, and is set again after each page break.
        Dim bSign As Boolean = True
        Dim nFile As Integer = FreeFile()
        Dim sFileName As String = Application.StartupPath & "\ExcelReport\BaoCaoNhapXuatTon.xls"
        FileOpen(nFile, sFileName, OpenMode.Output)
        Try

        ' Picks one of four filter forms depending on whether the memo and category boxes are
        ' empty. Any text taken from them has its apostrophes doubled.
        If MemoComboBox.Text = "" Then
            If CategoryComboBox.Text = "" Then
                _commandText = String.Concat("dateFrom='", Format(FromDatePicker.Value, AppSettings.DateFormat), "' and dateTo='", Format(ToDatePicker.Value, AppSettings.DateFormat), "'")
            Else
                _commandText = String.Concat("", Format(FromDatePicker.Value, AppSettings.DateFormat), "", Format(ToDatePicker.Value, AppSettings.DateFormat), "", Replace(CategoryComboBox.Text, "'", "''"), "'")
            End If
        ElseIf CategoryComboBox.Text = "" Then
            _commandText = String.Concat("", Format(FromDatePicker.Value, AppSettings.DateFormat), "", Format(ToDatePicker.Value, AppSettings.DateFormat), "", Replace(MemoComboBox.Text, "'", "''"), "")
        Else
            _commandText = String.Concat("", Format(FromDatePicker.Value, AppSettings.DateFormat), "", Format(ToDatePicker.Value, AppSettings.DateFormat), "", Replace(CategoryComboBox.Text, "'", "''"), "", Replace(MemoComboBox.Text, "'", "''"), "'")
        End If
        ' Clearing matters because SourceData is a shared field that is refilled on each run.
        SourceData.Clear()
        _queryExecutor.FillDataSet(_commandText, SourceData)
        Dim lastIndex As Integer = SourceData.Tables(0).Rows.Count - 1
        Dim tong1 As Double = 0
        Dim tong2 As Double = 0
        Dim tong3 As Double = 0
        Dim tong4 As Double = 0
        Dim tong5 As Double = 0
        Dim tong6 As Double = 0
        Dim tong7 As Double = 0
        Dim tong8 As Double = 0
        Dim tongSoMua As Double = 0

        For i As Integer = 0 To lastIndex
            If bSign Then
                ' Incremented before printing, so the first page is numbered 1.
                nPage += 1
                PrintLine(nFile, Chr(&H12))
                PrintLine(nFile, Strings.Left(AppSettings.CompanyName & "", 80))
                PrintLine(nFile, AppSettings.CompanyInfo & "")
                PrintLine(nFile, "Số 1 - Đường Mẫu - Phường Mẫu - Thành phố Mẫu")
                PrintLine(nFile, Chr(&HF))
                PrintLine(nFile, AppSettings.PadText("Từ ngày " & FromDatePicker.Value & " đến ngày " & ToDatePicker.Value, 50, False) & AppSettings.PadText("" & nPage, 80, True))
                PrintLine(nFile, StrDup(275, ""))
                PrintLine(nFile, "")
                PrintLine(nFile, "")
                PrintLine(nFile, StrDup(275, ""))
                ' This restarts the line count for the page at 13, regardless of how many header
                ' lines were printed above.
                vCount = 13
            End If
            bSign = False
            ' Several printed cells are sums of two or four source columns, computed with Val, so
            ' non-numeric cells count as 0.
            PrintLine(nFile, AppSettings.PadText(CStr(SourceData.Tables(0).Rows(i).Item("manhanvien")), 7, True) _
                         & "" & AppSettings.PadText(CStr(SourceData.Tables(0).Rows(i).Item("tennhanvien")), 11, False) _
                         & "" & Strings.Left(AppSettings.PadText(CStr(SourceData.Tables(0).Rows(i).Item("tennhan_vien_kinh_doanh")), 35, False), 35) _
                         & "" & Strings.Left(AppSettings.PadText(CStr(SourceData.Tables(0).Rows(i).Item("tendonvi")), 15, False), 15) _
                         & "" & AppSettings.PadText(Format(Val(SourceData.Tables(0).Rows(i).Item("Somua")), ""), 12, True) _
                         & AppSettings.PadText(Format(Val(SourceData.Tables(0).Rows(i).Item("")), ""), 14, True) _
                         & AppSettings.PadText(Format(Val(SourceData.Tables(0).Rows(i).Item("")), ""), 11, True) _
                         & AppSettings.PadText(Format(Val(SourceData.Tables(0).Rows(i).Item("")), ""), 14, True) _
                         & AppSettings.PadText(Format(Val(SourceData.Tables(0).Rows(i).Item("")), ""), 11, True) _
                         & AppSettings.PadText(Format(Val(SourceData.Tables(0).Rows(i).Item("")), ""), 11, True) _
                         & AppSettings.PadText("", 10, False) _
                         & AppSettings.PadText(Format(Val(SourceData.Tables(0).Rows(i).Item("")) + Val(SourceData.Tables(0).Rows(i).Item("")), ""), 16, True) _
                         & AppSettings.PadText(Format(Val(SourceData.Tables(0).Rows(i).Item("")) + Val(SourceData.Tables(0).Rows(i).Item("")), ""), 13, True) _
                         & AppSettings.PadText("", 12, False) _
                         & AppSettings.PadText(Format(Val(SourceData.Tables(0).Rows(i).Item("")), ""), 11, True) _
                         & AppSettings.PadText("", 10, False) _
                         & AppSettings.PadText("", 12, False) _
                         & AppSettings.PadText("", 10, False) _
                         & AppSettings.PadText(Format(Val(SourceData.Tables(0).Rows(i).Item("")), ""), 17, True) _
                         & "" & AppSettings.PadText(CStr(SourceData.Tables(0).Rows(i).Item("")), 10, False) _
                         & "" & (Val(SourceData.Tables(0).Rows(i).Item("")) + Val(SourceData.Tables(0).Rows(i).Item("")) + Val(SourceData.Tables(0).Rows(i).Item("")) + Val(SourceData.Tables(0).Rows(i).Item(""))) _
                         & "")
            tong1 += Val(SourceData.Tables(0).Rows(i).Item(""))
            tong2 += Val(SourceData.Tables(0).Rows(i).Item(""))
            tong3 += Val(SourceData.Tables(0).Rows(i).Item(""))
            tong4 += Val(SourceData.Tables(0).Rows(i).Item(""))
            ' tong5 and tong6 each add two columns per row, mirroring the summed cells in the
            ' detail line.
            tong5 = tong5 + Val(SourceData.Tables(0).Rows(i).Item("")) + Val(SourceData.Tables(0).Rows(i).Item(""))
            tong6 = tong6 + Val(SourceData.Tables(0).Rows(i).Item("")) + Val(SourceData.Tables(0).Rows(i).Item(""))
            tong7 += Val(SourceData.Tables(0).Rows(i).Item(""))
            tong8 += Val(SourceData.Tables(0).Rows(i).Item(""))
            tongSoMua += Val(SourceData.Tables(0).Rows(i).Item(""))
            vCount = vCount + 1
            ' Trace: the count restarts at 13 and each row adds 1, so the break comes after the
            ' 53rd row on a page (vCount 66). If that was the last row, the closing lines follow
            ' the form feed with no new header, because bSign is only read inside the loop.
            If vCount > 65 Then
                PrintLine(nFile, StrDup(275, ""))
                PrintLine(nFile, Chr(&HC))
                bSign = True
            End If
        Next
        ' The closing lines are counted in vCount but never checked against the page limit.
        PrintLine(nFile, StrDup(275, ""))
        vCount = vCount + 1
        PrintLine(nFile, AppSettings.PadText("", 7, True) _
                                    & "" & AppSettings.PadText("", 11, False) _
                                    & "" & AppSettings.PadText("", 35, False) _
                                    & "" & AppSettings.PadText("", 15, False) _
                                    & "" & AppSettings.PadText(Format(tongSoMua, ""), 12, True) _
                                    & AppSettings.PadText(Format(tong1, ""), 14, True) _
                                    & AppSettings.PadText("", 11, True) _
                                    & AppSettings.PadText(Format(tong2, ""), 14, True) _
                                    & AppSettings.PadText(Format(tong3, ""), 11, True) _
                                    & AppSettings.PadText(Format(tong4, ""), 11, True) _
                                    & AppSettings.PadText("", 10, False) _
                                    & AppSettings.PadText(Format(tong5, ""), 16, True) _
                                    & AppSettings.PadText(Format(tong6, ""), 13, True) _
                                    & AppSettings.PadText("", 12, False) _
                                    & AppSettings.PadText(Format(tong7, ""), 11, True) _
                                    & AppSettings.PadText("", 10, False) _
                                    & AppSettings.PadText("", 12, False) _
                                    & AppSettings.PadText("", 10, False) _
                                    & AppSettings.PadText(Format(tong8, ""), 17, True))
        vCount = vCount + 1
        PrintLine(nFile, StrDup(275, ""))
        vCount = vCount + 1
        ' Both helpers receive the open handle, so they must run inside the Try, before the
        ' Finally closes the file.
        WriteDetailLines(nFile)
        WriteSummaryLines(nFile)
        PrintLine(nFile, Chr(&H12))
        Finally
            FileClose(nFile)
        End Try

        If OpenModeCombo.SelectedIndex = 0 Then
            Shell("" & sFileName, AppWinStyle.MaximizedFocus)
        End If
        If OpenModeCombo.SelectedIndex = 1 Then
            Shell("" & sFileName & "", AppWinStyle.NormalFocus)
        End If
    End Sub

End Class

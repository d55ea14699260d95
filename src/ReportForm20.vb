''' <summary>
''' Builds a grid report and a fixed-width text report from fetched figures; in both, each row
''' compares two pairs of amounts and the difference becomes either an overage or a shortage.
''' RefreshReport rebuilds the grid table through BindGridColumns and copies fetched rows into it.
''' It then fills computed cells row by row, groups by CcDate and attaches column and group sums
''' through AddGroupSummary. PrintReport opens an output file and calls WriteAccountSection once per
''' account code in a fixed order; each section prints its rows and a subtotal block, and adds to
''' form-level running totals that PrintReport prints at the end. Page layout is shared state: pma
''' holds the open file number, pme the line count on the current page and pmf the page counter, and
''' every print site checks pme against 65 and calls WritePageBreak.
''' </summary>
Public Class ReportForm20
    Dim pdaOt As New DataSet
    Dim tStaf As New DataSet
    Dim rStaf As New DataSet
    Dim sStaf As New DataSet
    Dim dStaf As New DataSet
    Dim uStaf As New DataSet
    Dim wStaf As New DataSet
    Dim vStafQuery As String
    Dim SM As New DataAccess3
    ''' <summary>
    ''' Set in the Load handler from the role table row for the selected role; both report paths
    ''' splice it into their queries, so it must be filled before either runs.
    ''' </summary>
    Dim tfil As String = ""
    ''' <summary>
    ''' Start date formatted with AppSettings.DateFormat in Load; together with the period picker's
    ''' date it bounds the period queries and the stored-procedure call.
    ''' </summary>
    Dim tDte As String = ""

    ''' <summary>
    ''' File number from FreeFile in PrintReport; every PrintLine of the text report writes to it,
    ''' so WriteAccountSection and WritePageBreak only work while PrintReport holds the file open.
    ''' </summary>
    Dim pma As Integer
    ''' <summary>
    ''' Lines written on the current page. Each print site adds one and, once the count passes 65,
    ''' triggers a page break and resets it to 13 to cover the header block.
    ''' </summary>
    Dim pme As Integer
    ''' <summary>
    ''' Count of headers already written. It is passed to WritePageBreak, which prints it plus one
    ''' as the page number, and the caller increments it afterwards. Zero selects the first-page
    ''' header, which has no form feed.
    ''' </summary>
    Dim pmf As Integer

    ''' <summary>
    ''' Amounts for the row being printed by WriteAccountSection; reset at the start of each section
    ''' and overwritten for each fetched row.
    ''' </summary>
    Dim rowTb As Double
    Dim rowTp As Double
    Dim rowTbPeriod As Double
    Dim rowTpPeriod As Double
    Dim rowOverage As Double
    Dim rowShortage As Double
    ''' <summary>
    ''' Per-section subtotals, zeroed at the start of each WriteAccountSection call and printed in
    ''' that section's footer.
    ''' </summary>
    Dim sectionTb As Double
    Dim sectionTp As Double
    Dim sectionTbPeriod As Double
    Dim sectionTpPeriod As Double
    Dim sectionOverage As Double
    Dim sectionShortage As Double
    ''' <summary>
    ''' Grand totals across all sections; zeroed only in PrintReport, so they accumulate over every
    ''' WriteAccountSection call in one run.
    ''' </summary>
    Dim totalTb As Double
    Dim totalTp As Double
    Dim totalTbPeriod As Double
    Dim totalTpPeriod As Double
    Dim totalOverage As Double
    Dim totalShortage As Double

    ''' <summary>
    ''' Display strings for the amounts: a zero amount gets the zero-value text and a positive
    ''' amount a formatted number.
    ''' </summary>
    Dim rowTbText As String
    Dim rowTpText As String
    Dim rowOverageText As String
    Dim rowShortageText As String
    Dim sectionTbText As String
    Dim sectionTpText As String
    Dim sectionOverageText As String
    Dim sectionShortageText As String
    Dim totalTbText As String
    Dim totalTpText As String
    Dim totalOverageText As String
    Dim totalShortageText As String

    ''' <summary>
    ''' Guards that keep each footer line of a section to a single print; reset at the start of each
    ''' section.
    ''' </summary>
    Dim sectionLinePrinted As Boolean = False
    Dim sectionTotalPrinted As Boolean = False
    Dim sectionClosePrinted As Boolean = False
    Dim sectionBlankPrinted As Boolean = False

    ''' <summary>
    ''' Table behind GridControl1; BindGridColumns recreates it on every refresh, so rows from an
    ''' earlier refresh are dropped.
    ''' </summary>
    Dim pdaCc As DataTable

    ''' <summary>
    ''' Exports the grid to an xlsx file chosen in a save dialog; cancelling the dialog does
    ''' nothing. The grid goes in as a printable link inside a composite link. CreatePageForEachLink
    ''' builds the pages before ExportToXlsx writes them into a single file, and both printing
    ''' objects are disposed afterwards.
    ''' </summary>
    Public Sub ExportToExcel()
        Using saveDialog As New SaveFileDialog
            saveDialog.Filter = ""
            If saveDialog.ShowDialog() = DialogResult.OK Then
                Dim printingSystem As New DevExpress.XtraPrinting.PrintingSystemBase
                Dim compositeLink As New DevExpress.XtraPrintingLinks.CompositeLinkBase
                compositeLink.PrintingSystemBase = printingSystem
                Dim gridLink As New DevExpress.XtraPrintingLinks.PrintableComponentLinkBase
                gridLink.Component = GridControl1
                compositeLink.Links.Add(gridLink)
                Dim exportOptions As New DevExpress.XtraPrinting.XlsxExportOptions
                exportOptions.ExportMode = DevExpress.XtraPrinting.XlsxExportMode.SingleFilePageByPage
                compositeLink.CreatePageForEachLink()
                compositeLink.ExportToXlsx(saveDialog.FileName, exportOptions)
                compositeLink.Dispose()
                printingSystem.Dispose()
            End If
        End Using
    End Sub

    Public Sub BindGridColumns()
        ' Columns added by name alone get the String data type, so every value stored here,
        ' numbers included, is text; RefreshReport reads it back through Val.
        pdaCc = New DataTable
        pdaCc.Columns.Add("CcNo")
        pdaCc.Columns.Add("ToName")
        pdaCc.Columns.Add("")
        pdaCc.Columns.Add("")
        pdaCc.Columns.Add("")
        pdaCc.Columns.Add("")
        pdaCc.Columns.Add("GradeName")
        pdaCc.Columns.Add("")
        pdaCc.Columns.Add("")
        pdaCc.Columns.Add("CcTtpc")
        pdaCc.Columns.Add("CcModePercent")
        pdaCc.Columns.Add("")
        pdaCc.Columns.Add("")

        ' Binding right after the columns exist makes the view generate one grid column per table
        ' column, which the following lines then hide or caption by field name.
        GridControl1.DataSource = pdaCc
        _gridView.Columns("CcNo").Visible = False
        _gridView.Columns("ToName").Visible = False
        _gridView.Columns("").Visible = False
        _gridView.Columns("").Visible = False

        _gridView.Columns("CcDate").Caption = ""
        _gridView.Columns("CcModeName").Caption = ""
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").Caption = "Grade"
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").Caption = ""
        _gridView.Columns("").Caption = ""
    End Sub

    Public Sub RefreshReport()
        ' Old columns and group summaries are removed before the table is rebuilt, so repeated
        ' refreshes don't stack summaries or duplicate columns.
        _gridView.Columns.Clear()
        _gridView.GroupSummary.Clear()
        BindGridColumns()
        ' Clearing first keeps rows from a previous refresh out of this one.
        tStaf.Clear()
        vStafQuery = "" & AppSettings.CompanyCode & ""
        SM.FetchDs(vStafQuery, tStaf)
        Dim lastDataRow, lastViewRow As Integer
        Dim tbSum, quantitySum, ttwbSum, ttpcSum, shortageSum, overageSum As Double
        Dim gradeSummary, quantitySummary, periodTbSummary, periodTpSummary, shortageSummary, overageSummary As DevExpress.XtraGrid.GridGroupSummaryItem

        ' Copies the first six fields of each fetched row into the grid table by position; the
        ' remaining columns stay unset until the second pass writes them.
        lastDataRow = tStaf.Tables(0).Rows.Count - 1
        For i As Integer = 0 To lastDataRow
            Dim newRow As DataRow = pdaCc.NewRow()
            newRow(0) = tStaf.Tables(0).Rows(i)("")
            newRow(1) = tStaf.Tables(0).Rows(i)("ToName")
            newRow(2) = tStaf.Tables(0).Rows(i)("CcMode")
            newRow(3) = tStaf.Tables(0).Rows(i)("CcDate")
            newRow(4) = tStaf.Tables(0).Rows(i)("CcModeName")
            newRow(5) = tStaf.Tables(0).Rows(i)("TtdcIp")
            pdaCc.Rows.Add(newRow)
            GridControl1.DataSource = pdaCc
        Next

        ' Grouping is applied only after this pass, so the handles 0 to RowCount-1 walked here are
        ' plain data rows in table order.
        lastViewRow = _gridView.RowCount - 1
        tbSum = 0
        quantitySum = 0
        ttwbSum = 0
        ttpcSum = 0
        shortageSum = 0
        overageSum = 0
        ' For each row, four looked-up amounts are written back into its cells, then the two pairs
        ' of amounts are compared. The three comparisons run one after another on the updated
        ' cells, so a later branch sees values written by an earlier one.
        For j As Integer = 0 To lastViewRow
            vStafQuery = "" & tfil & "" & AppSettings.CompanyCode & "" & _gridView.GetRowCellValue(j, "") & ""
            ' Val reads the numeric prefix of the scalar's text (non-numeric text gives 0), and
            ' Format turns the number back into text for the String column.
            _gridView.SetRowCellValue(j, "", Format(Val(SM.FetchScalar(vStafQuery)), ""))
            vStafQuery = "" & tfil & "" & AppSettings.CompanyCode & "" & _gridView.GetRowCellValue(j, "CcModeName") & ""
            _gridView.SetRowCellValue(j, "", Format(Val(SM.FetchScalar(vStafQuery)), ""))
            ' Each running sum goes through Format and CDbl on every addition, so rounding is
            ' applied per step rather than once at the end.
            tbSum = CDbl(Format(tbSum + Val(_gridView.GetRowCellValue(j, "")), ""))
            quantitySum = CDbl(Format(quantitySum + Val(_gridView.GetRowCellValue(j, "Quantity")), ""))
            vStafQuery = "" & AppSettings.CompanyCode & "" & _gridView.GetRowCellValue(j, "CcModeName") & "" & tDte & "" & Format(_periodPicker.Value, AppSettings.DateFormat) & ""
            _gridView.SetRowCellValue(j, "", Format(Val(SM.FetchScalar(vStafQuery)), ""))
            vStafQuery = "" & AppSettings.CompanyCode & "" & _gridView.GetRowCellValue(j, "") & "" & tDte & "" & Format(_periodPicker.Value, AppSettings.DateFormat) & ""
            _gridView.SetRowCellValue(j, "", Format(Val(SM.FetchScalar(vStafQuery)), ""))
            ttwbSum = CDbl(Format(ttwbSum + Val(_gridView.GetRowCellValue(j, "CcTtwb")), ""))
            ttpcSum = CDbl(Format(ttpcSum + Val(_gridView.GetRowCellValue(j, "CcTtpc")), ""))
            If Val(_gridView.GetRowCellValue(j, "")) + Val(_gridView.GetRowCellValue(j, "CcTtwb")) > Val(_gridView.GetRowCellValue(j, "")) + Val(_gridView.GetRowCellValue(j, "CcTtpc")) Then
                _gridView.SetRowCellValue(j, "", Format(Val(_gridView.GetRowCellValue(j, "")) + Val(_gridView.GetRowCellValue(j, "")) - (Val(_gridView.GetRowCellValue(j, "")) + Val(_gridView.GetRowCellValue(j, "CcTtpc"))), ""))
                _gridView.SetRowCellValue(j, "", "")
            End If
            If Val(_gridView.GetRowCellValue(j, "")) + Val(_gridView.GetRowCellValue(j, "CcTtpc")) > Val(_gridView.GetRowCellValue(j, "GradeName")) + Val(_gridView.GetRowCellValue(j, "CcTtwb")) Then
                _gridView.SetRowCellValue(j, "", "")
                _gridView.SetRowCellValue(j, "", Format(Val(_gridView.GetRowCellValue(j, "")) + Val(_gridView.GetRowCellValue(j, "CcTtpc")) - (Val(_gridView.GetRowCellValue(j, "")) + Val(_gridView.GetRowCellValue(j, ""))), ""))
            End If
            If Val(_gridView.GetRowCellValue(j, "")) + Val(_gridView.GetRowCellValue(j, "")) = Val(_gridView.GetRowCellValue(j, "")) + Val(_gridView.GetRowCellValue(j, "CcTtpc")) Then
                _gridView.SetRowCellValue(j, "", "")
                _gridView.SetRowCellValue(j, "CcTB_Per_Overage", "")
            End If
            shortageSum = CDbl(Format(shortageSum + Val(_gridView.GetRowCellValue(j, "")), ""))
            overageSum = CDbl(Format(overageSum + Val(_gridView.GetRowCellValue(j, "CcTB_Per_Overage")), ""))
        Next

        ' Grouping by CcDate comes after the value pass; ExpandAllGroups keeps every data row
        ' visible under its date.
        _gridView.Columns("CcDate").Group()
        _gridView.ExpandAllGroups()
        ' Column footer sums over the whole grid, separate from the per-group footer sums added
        ' below.
        _gridView.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
        _gridView.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "Quantity", "")
        _gridView.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
        _gridView.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
        _gridView.Columns("").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")
        _gridView.Columns("CcTB_Per_Overage").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "")

        ' Each group summary gets its own item, and AddGroupSummary attaches it to the column of
        ' the same field name.
        gradeSummary = New DevExpress.XtraGrid.GridGroupSummaryItem
        AddGroupSummary("GradeName", gradeSummary)
        quantitySummary = New DevExpress.XtraGrid.GridGroupSummaryItem
        AddGroupSummary("Quantity", quantitySummary)
        periodTbSummary = New DevExpress.XtraGrid.GridGroupSummaryItem
        AddGroupSummary("", periodTbSummary)
        periodTpSummary = New DevExpress.XtraGrid.GridGroupSummaryItem
        AddGroupSummary("", periodTpSummary)
        shortageSummary = New DevExpress.XtraGrid.GridGroupSummaryItem
        AddGroupSummary("", shortageSummary)
        overageSummary = New DevExpress.XtraGrid.GridGroupSummaryItem
        AddGroupSummary("", overageSummary)
        ' Auto width is turned off so BestFitColumns can size each column to its content instead
        ' of fitting all columns into the view width.
        _gridView.OptionsView.ColumnAutoWidth = False
        _gridView.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Configures a sum summary on fieldName and adds it to the view's group summaries;
    ''' ShowInGroupColumnFooter ties it to that column, so the sum shows in the group footer under
    ''' the column. The footer font and alignment are set again on every call with the same values.
    ''' </summary>
    Public Sub AddGroupSummary(ByVal fieldName As String, ByVal summaryItem As DevExpress.XtraGrid.GridGroupSummaryItem)
        summaryItem.FieldName = fieldName
        summaryItem.ShowInGroupColumnFooter = _gridView.Columns(fieldName)
        summaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        summaryItem.DisplayFormat = ""
        _gridView.GroupSummary.Add(summaryItem)
        _gridView.Appearance.GroupFooter.Font = New Font("", 10.0!, FontStyle.Bold)
        _gridView.Appearance.GroupFooter.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
    End Sub

    ''' <summary>
    ''' Runs a stored procedure for each row fetched for the focused grid row and accumulates the
    ''' excess of one pair of amounts over the other into overageSum or shortageSum. The procedure
    ''' gets the company code, a value from the row, tDte, the period date and the selected role
    ''' value, in that order. Example: tbIn 4 and tbOut 6 against tpIn 3 and tpOut 2 gives 10 &gt;
    ''' 5, adding 5 to overageSum; equal pairs add to neither.
    ''' </summary>
    Public Sub LoadDailyTotals(ByVal accountCode As Integer)
        dStaf.Clear()
        vStafQuery = "" & AppSettings.CompanyCode & "" & _gridView.GetFocusedRowCellValue("") & ""
        SM.FetchDs(vStafQuery, dStaf)
        Dim lastRow As Integer = dStaf.Tables(0).Rows.Count - 1
        Dim tbIn As Double = 0
        Dim tpIn As Double = 0
        Dim tbOut As Double = 0
        Dim tpOut As Double = 0
        Dim overageSum As Double = 0
        Dim shortageSum As Double = 0
        For i As Integer = 0 To lastRow
            Dim result As New DataSet
            Dim dateText As String = Format(_periodPicker.Value, AppSettings.DateFormat).ToString()
            SM.PrepareCommand("", CommandKind.StoredProcedure)
            SM.AddParameter("", SqlDataType.int, AppSettings.CompanyCode, ParamDirection.Input, True)
            SM.AddParameter("", SqlDataType.int, dStaf.Tables(0).Rows(i)(""), ParamDirection.Input, True)
            SM.AddParameter("", SqlDataType.varchar, tDte, ParamDirection.Input, True)
            SM.AddParameter("", SqlDataType.varchar, dateText, ParamDirection.Input, True)
            SM.AddParameter("", SqlDataType.int, My.Forms.SessionInfo.CurrentRole.SelectedValue, ParamDirection.Input, True)
            SM.ExecuteDs("", result)
            If result.Tables(0).Rows.Count > 0 Then
                tbIn = CDbl(result.Tables(0).Rows(0)(""))
                tpIn = CDbl(result.Tables(0).Rows(0)(""))
                tbOut = CDbl(result.Tables(0).Rows(0)(""))
                tpOut = CDbl(result.Tables(0).Rows(0)(""))
            End If
            If tbIn + tbOut > tpIn + tpOut Then
                ' Rounded through Format on each addition, like the grid sums.
                overageSum = CDbl(Format(overageSum + (tbIn + tbOut - (tpIn + tpOut)), ""))
            End If
            If tpIn + tpOut > tbIn + tbOut Then
                shortageSum = CDbl(Format(shortageSum + (tpIn + tpOut - (tbIn + tbOut)), ""))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes a page header. pageNumber is ByVal, so the increment here only changes the printed
    ''' number and the caller must advance pmf itself. With pmf at 0 the header prints as page 1
    ''' with no form feed; later calls first close the page with a rule and Chr(12), the form feed,
    ''' then repeat the header with the next number, so pmf 1 prints page 2.
    ''' </summary>
    Public Sub WritePageBreak(ByVal fileNumber As Integer, ByVal pageNumber As Integer)
        If pageNumber = 0 Then
            pageNumber = pageNumber + 1
            PrintLine(fileNumber, Chr(18))
            PrintLine(fileNumber, Space(2) & Strings.Left(AppSettings.CompanyName, 80))
            PrintLine(fileNumber, Space(2) & AppSettings.CompanyAddress)
            PrintLine(fileNumber, Space(2) & "")
            PrintLine(fileNumber, Chr(15))
            ' Pads the period text to 50 characters and the page number to 47; the month shown
            ' comes from today's date, not from the period picker.
            PrintLine(fileNumber, AppSettings.PadText("" & _periodPicker.Text, 50, False) & Space(10) & "MINT WISE CC REPORT (OWNER SUPPLY)" & Format(Today, "MMMM yyyy") & AppSettings.PadText("" & pageNumber, 47, True))
            ' 156 equals the summed data row widths in WriteAccountSection:
            ' 7+41+17+19+16+18+19+19.
            PrintLine(fileNumber, StrDup(156, ""))
            PrintLine(fileNumber, AppSettings.PadText("", 48, False) & "" & Space(10) & "" & Space(27) & "" & Space(24) & "")
            PrintLine(fileNumber, Space(58) & "" & Space(15) & "" & Space(17) & "" & Space(16) & "" & Space(15) & "" & Space(17) & "")
            PrintLine(fileNumber, StrDup(156, ""))
        Else
            PrintLine(fileNumber, Space(2) & StrDup(158, ""))
            PrintLine(fileNumber, Chr(12))
            pageNumber = pageNumber + 1
            PrintLine(fileNumber, Chr(18))
            PrintLine(fileNumber, Space(2) & Strings.Left(AppSettings.CompanyName, 80))
            PrintLine(fileNumber, Space(2) & AppSettings.CompanyAddress)
            PrintLine(fileNumber, Space(2) & "")
            PrintLine(fileNumber, Chr(15))
            PrintLine(fileNumber, AppSettings.PadText("" & _periodPicker.Text, 50, False) & Space(10) & "MINT WISE CC REPORT (OWNER SUPPLY)" & Format(Today, "MMMM yyyy") & AppSettings.PadText("" & pageNumber, 47, True))
            PrintLine(fileNumber, StrDup(156, ""))
            PrintLine(fileNumber, AppSettings.PadText("", 48, False) & "" & Space(10) & "" & Space(27) & "" & Space(24) & "")
            PrintLine(fileNumber, Space(58) & "" & Space(15) & "" & Space(17) & "" & Space(16) & "" & Space(15) & "" & Space(17) & "")
            PrintLine(fileNumber, StrDup(156, ""))
        End If
    End Sub

    ''' <summary>
    ''' Prints one section for accountCode. It resets the section state, fetches the section's rows,
    ''' and for each row looks up four amounts, classifies the difference, adds the row to both the
    ''' section and grand totals and prints it. After the last row comes the footer: rule, subtotal
    ''' line, rule, blank line. When the fetch returns no rows, nothing is printed for the section,
    ''' footer included, and the grand totals stay unchanged.
    ''' </summary>
    Public Sub WriteAccountSection(ByVal accountCode As Integer, ByVal sectionTitle As String, ByVal sectionSubTitle As String)
        sectionLinePrinted = False
        sectionTotalPrinted = False
        sectionClosePrinted = False
        sectionBlankPrinted = False
        sectionTb = 0
        sectionTp = 0
        sectionTbPeriod = 0
        sectionTpPeriod = 0
        sectionOverage = 0
        sectionShortage = 0
        rowTb = 0
        rowTp = 0
        rowTbPeriod = 0
        rowTpPeriod = 0
        rowOverage = 0
        rowShortage = 0
        sStaf.Clear()
        vStafQuery = "" & AppSettings.CompanyCode & "" & accountCode & ""
        SM.FetchDs(vStafQuery, sStaf)
        For i As Integer = 0 To sStaf.Tables(0).Rows.Count - 1
            ' Checking before any line is written lets the pme of 66 set by PrintReport force the
            ' first header before the very first row.
            If pme > 65 Then
                WritePageBreak(pma, pmf)
                pmf = pmf + 1
                pme = 13
            End If
            ' Title lines print only when both strings are non-empty, and clearing them afterwards
            ' limits them to the section's first row.
            If sectionTitle <> "" And sectionSubTitle <> "" Then
                PrintLine(pma, Space(7) & sectionTitle & "" & sectionSubTitle)
                pme = pme + 1
                If pme > 65 Then
                    WritePageBreak(pma, pmf)
                    pmf = pmf + 1
                    pme = 13
                End If
                ' The underline is as long as the title text, not counting the seven-space indent.
                PrintLine(pma, Space(7) & StrDup((sectionTitle & "" & sectionSubTitle).Length, ""))
                pme = pme + 1
                If pme > 65 Then
                    WritePageBreak(pma, pmf)
                    pmf = pmf + 1
                    pme = 13
                End If
                sectionTitle = ""
                sectionSubTitle = ""
            End If
            ' Four lookups per row: two queries built with tfil and two period queries bounded by
            ' tDte and the period picker's date.
            vStafQuery = "" & tfil & "" & AppSettings.CompanyCode & "" & sStaf.Tables(0).Rows(i)("CcModeName") & ""
            rowTb = CDbl(Format(Val(SM.FetchScalar(vStafQuery)), ""))
            vStafQuery = "" & tfil & "" & AppSettings.CompanyCode & "" & sStaf.Tables(0).Rows(i)("") & ""
            rowTp = CDbl(Format(Val(SM.FetchScalar(vStafQuery)), ""))
            vStafQuery = "" & AppSettings.CompanyCode & "" & sStaf.Tables(0).Rows(i)("CcModeName") & "" & tDte & "" & Format(_periodPicker.Value, AppSettings.DateFormat) & ""
            rowTbPeriod = CDbl(Format(Val(SM.FetchScalar(vStafQuery)), ""))
            vStafQuery = "" & AppSettings.CompanyCode & "" & sStaf.Tables(0).Rows(i)("") & "" & tDte & "" & Format(_periodPicker.Value, AppSettings.DateFormat) & ""
            rowTpPeriod = CDbl(Format(Val(SM.FetchScalar(vStafQuery)), ""))
            ' Overage and shortage exclude each other. For example, rowTb 10 plus rowTbPeriod 5 is
            ' 15, against rowTp 8 plus rowTpPeriod 2, which is 10; that gives rowOverage 5 and
            ' rowShortage 0. Swapping the sides gives rowShortage 5, and equal sides give both 0.
            If rowTb + rowTbPeriod > rowTp + rowTpPeriod Then
                rowOverage = rowTb + rowTbPeriod - (rowTp + rowTpPeriod)
                rowShortage = 0
            End If
            If rowTp + rowTpPeriod > rowTb + rowTbPeriod Then
                rowShortage = rowTp + rowTpPeriod - (rowTb + rowTbPeriod)
                rowOverage = 0
            End If
            If rowTb + rowTbPeriod = rowTp + rowTpPeriod Then
                rowOverage = 0
                rowShortage = 0
            End If
            ' Added to the section and grand totals before the decision whether to print the row.
            sectionTb += rowTb
            sectionTp += rowTp
            sectionTbPeriod += rowTbPeriod
            sectionTpPeriod += rowTpPeriod
            sectionOverage += rowOverage
            sectionShortage += rowShortage
            totalTb += rowTb
            totalTp += rowTp
            totalTbPeriod += rowTbPeriod
            totalTpPeriod += rowTpPeriod
            totalOverage += rowOverage
            totalShortage += rowShortage
            If rowTb = 0 Then
                rowTbText = ""
            ElseIf rowTb > 0 Then
                rowTbText = Format(rowTb, "")
            End If
            If rowTp = 0 Then
                rowTpText = ""
            ElseIf rowTp > 0 Then
                rowTpText = Format(rowTp, "")
            End If
            If rowOverage = 0 Then
                rowOverageText = ""
            ElseIf rowOverage > 0 Then
                rowOverageText = Format(rowOverage, "")
            End If
            If rowShortage = 0 Then
                rowShortageText = ""
            ElseIf rowShortage > 0 Then
                rowShortageText = Format(rowShortage, "")
            End If
            ' A row is left out when both amount texts hold the zero-value text and both period
            ' values are zero; pme only counts lines actually written.
            If Not (rowTbText = "" And rowTpText = "" And rowTbPeriod = 0 And rowTpPeriod = 0) Then
                ' Strings.Left cuts the name to 41 characters before padding, so the field widths
                ' stay fixed and the line stays at 156 characters.
                PrintLine(pma, AppSettings.PadText(sStaf.Tables(0).Rows(i)("") & "", 7, True) & AppSettings.PadText(Strings.Left(sStaf.Tables(0).Rows(i)(""), 41), 41, False) & AppSettings.PadText(rowTbText, 17, True) & AppSettings.PadText(rowTpText, 19, True) & AppSettings.PadText(Format(rowTbPeriod, ""), 16, True) & AppSettings.PadText(Format(rowTpPeriod, ""), 18, True) & AppSettings.PadText(rowOverageText, 19, True) & AppSettings.PadText(rowShortageText, 19, True))
                pme = pme + 1
                If pme > 65 Then
                    WritePageBreak(pma, pmf)
                    pmf = pmf + 1
                    pme = 13
                End If
            End If
            ' The footer is written after the last row only, and the flags keep each of its four
            ' lines to one print per section.
            If i = sStaf.Tables(0).Rows.Count - 1 Then
                If Not sectionLinePrinted Then
                    ' 48 spaces skip the 7-character and 41-character leading fields, so the
                    ' 108-wide rule spans only the amount columns.
                    PrintLine(pma, Space(48) & StrDup(108, ""))
                    pme = pme + 1
                    If pme > 65 Then
                        WritePageBreak(pma, pmf)
                        pmf = pmf + 1
                        pme = 13
                    End If
                    sectionLinePrinted = True
                End If
                If Not sectionTotalPrinted Then
                    If sectionTb = 0 Then
                        sectionTbText = ""
                    ElseIf sectionTb > 0 Then
                        sectionTbText = Format(sectionTb, "")
                    End If
                    If sectionTp = 0 Then
                        sectionTpText = ""
                    ElseIf sectionTp > 0 Then
                        sectionTpText = Format(sectionTp, "")
                    End If
                    If sectionOverage = 0 Then
                        sectionOverageText = ""
                    ElseIf sectionOverage > 0 Then
                        sectionOverageText = Format(sectionOverage, "")
                    End If
                    If sectionShortage = 0 Then
                        sectionShortageText = ""
                    ElseIf sectionShortage > 0 Then
                        sectionShortageText = Format(sectionShortage, "")
                    End If
                    ' Subtotal line uses the same field widths as data rows, with the first 48
                    ' characters padded in place of code and name.
                    PrintLine(pma, AppSettings.PadText("", 48, False) & AppSettings.PadText(sectionTbText, 17, True) & AppSettings.PadText(sectionTpText, 19, True) & AppSettings.PadText(Format(sectionTbPeriod, ""), 16, True) & AppSettings.PadText(Format(sectionTpPeriod, ""), 18, True) & AppSettings.PadText(sectionOverageText, 19, True) & AppSettings.PadText(sectionShortageText, 19, True))
                    pme = pme + 1
                    If pme > 65 Then
                        WritePageBreak(pma, pmf)
                        pmf = pmf + 1
                        pme = 13
                    End If
                    sectionTotalPrinted = True
                End If
                If Not sectionClosePrinted Then
                    PrintLine(pma, Space(48) & StrDup(108, ""))
                    pme = pme + 1
                    If pme > 65 Then
                        WritePageBreak(pma, pmf)
                        pmf = pmf + 1
                        pme = 13
                    End If
                    sectionClosePrinted = True
                End If
                If Not sectionBlankPrinted Then
                    PrintLine(pma, "")
                    pme = pme + 1
                    If pme > 65 Then
                        WritePageBreak(pma, pmf)
                        pmf = pmf + 1
                        pme = 13
                    End If
                    sectionBlankPrinted = True
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Produces the text report. It zeroes the grand totals and sets pme to 66 so the first check
    ''' prints a header. It opens the output file under the startup path and writes the sections in
    ''' the order below, then the grand total block, and closes the file before offering to open it.
    ''' </summary>
    Public Sub PrintReport()
        totalTb = 0
        totalTp = 0
        totalTbPeriod = 0
        totalTpPeriod = 0
        totalOverage = 0
        totalShortage = 0
        pme = 66
        pmf = 0
        pma = FreeFile()
        Dim reportFile As String = Application.StartupPath & ""
        FileOpen(pma, reportFile, OpenMode.Output)

        ' The call order here is the print order; each call adds to the grand totals, which is why
        ' they are zeroed above rather than inside WriteAccountSection.
        WriteAccountSection(8, "", "")
        WriteAccountSection(18, "", "")
        WriteAccountSection(13, "", "")
        WriteAccountSection(12, "", "")
        WriteAccountSection(9, "", "")
        WriteAccountSection(10, "", "")
        WriteAccountSection(32, "", "")
        WriteAccountSection(33, "", "")
        WriteAccountSection(34, "", "")
        WriteAccountSection(40, "", "")
        WriteAccountSection(2, "", "")
        WriteAccountSection(3, "", "")
        WriteAccountSection(35, "", "")
        WriteAccountSection(4, "", "")
        WriteAccountSection(5, "", "")
        WriteAccountSection(7, "", "")
        WriteAccountSection(43, "", "")
        WriteAccountSection(44, "", "")
        WriteAccountSection(42, "", "")
        WriteAccountSection(17, "", "")
        WriteAccountSection(15, "", "")
        WriteAccountSection(16, "", "")
        WriteAccountSection(20, "", "")
        WriteAccountSection(14, "", "")
        WriteAccountSection(6, "", "")
        WriteAccountSection(30, "", "")
        WriteAccountSection(29, "", "")
        WriteAccountSection(31, "", "")
        WriteAccountSection(11, "", "")

        If totalTb = 0 Then
            totalTbText = ""
        ElseIf totalTb > 0 Then
            totalTbText = Format(totalTb, "")
        End If
        If totalTp = 0 Then
            totalTpText = ""
        ElseIf totalTp > 0 Then
            totalTpText = Format(totalTp, "")
        End If
        If totalOverage = 0 Then
            totalOverageText = ""
        ElseIf totalOverage > 0 Then
            totalOverageText = Format(totalOverage, "")
        End If
        If totalShortage = 0 Then
            totalShortageText = ""
        ElseIf totalShortage > 0 Then
            totalShortageText = Format(totalShortage, "")
        End If
        PrintLine(pma, StrDup(170, ""))
        pme = pme + 1
        If pme > 65 Then
            WritePageBreak(pma, pmf)
            pmf = pmf + 1
            pme = 13
        End If
        ' Grand total line uses the same field layout as the section subtotal lines.
        PrintLine(pma, AppSettings.PadText("", 48, False) & AppSettings.PadText(totalTbText, 17, True) & AppSettings.PadText(totalTpText, 19, True) & AppSettings.PadText(Format(totalTbPeriod, ""), 16, True) & AppSettings.PadText(Format(totalTpPeriod, ""), 18, True) & AppSettings.PadText(totalOverageText, 19, True) & AppSettings.PadText(totalShortageText, 19, True))
        pme = pme + 1
        If pme > 65 Then
            WritePageBreak(pma, pmf)
            pmf = pmf + 1
            pme = 13
        End If
        PrintLine(pma, StrDup(170, ""))
        ' Closing before Shell means the whole file has been written when another program opens
        ' it.
        FileClose(pma)
        ' The answer is read through Val: 1 opens the file maximized and 2 with normal focus; any
        ' other answer, non-numeric text included, skips opening.
        Select Case CInt(Val(InputBox("", "", "")))
            Case 1
                Shell("" & reportFile, AppWinStyle.MaximizedFocus)
            Case 2
                Shell("" & reportFile & "", AppWinStyle.NormalFocus)
        End Select
    End Sub

#Region "Operations Controls"
    Private Sub ReportForm20_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _periodPicker.Value = AppSettings.CurrentDate
        ' tfil is taken from the RoleData row at the selected role's index, so the role list and
        ' the RoleData rows must be in the same order.
        tfil = AppSettings.RoleData.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)("")
        tDte = Format(AppSettings.StartDate, AppSettings.DateFormat)
    End Sub
    Private Sub PeriodPicker_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Reacts only to Enter, character 13.
        If e.KeyChar = ChrW(13) Then SendKeys.Send("")
    End Sub
    Private Sub GridView_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        ' Pressing L sets the shared AppSettings fields from the focused row before showing
        ' ListingForm as an MDI child of SessionInfo; My.Forms hands back its default instance, so
        ' repeated presses reuse that form.
        If e.KeyCode = Keys.L Then
            AppSettings.br4brwise = True
            AppSettings.cmllDoc = _gridView.GetFocusedRowCellValue("")
            AppSettings.cmllItm = _gridView.GetFocusedRowCellValue("TtdcIp")
            My.Forms.ListingForm.MdiParent = My.Forms.SessionInfo
            My.Forms.ListingForm.Show()
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Finally closes the wait form even when RefreshReport throws, so the splash does not stay
        ' open.
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(GetType(ProgressWaitForm))
        Try
            RefreshReport()
        Finally
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm()
        End Try
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PrintReport()
    End Sub
    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub ExportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ExportToExcel()
    End Sub

    Private Sub GridView_DoubleClick(sender As Object, e As EventArgs)
        ' Does the same as the L key handler, but also sets ccJid and takes cmllDoc from
        ' CcModeName.
        AppSettings.br4brwise = True
        AppSettings.cmllDoc = _gridView.GetFocusedRowCellValue("CcModeName")
        AppSettings.cmllItm = _gridView.GetFocusedRowCellValue("")
        AppSettings.ccJid = ""
        My.Forms.ListingForm.MdiParent = My.Forms.SessionInfo
        My.Forms.ListingForm.Show()
    End Sub
#End Region

End Class

' Produces the packing-list reports for the dates picked on the form, either as fixed-width text
' files or as a Crystal Reports document. The two text exporters query grouped packing-list rows
' and write one line for each row that ends a run of equal nopo values. They call their matching
' page-header writer whenever the running line counter Starts passes 65, and the caller, not the
' header writer, advances the page counter no. Both exporters write CurDir()\Report\lap.txt and
' then, depending on OpenModeCombo, hand it to Notepad to print or to view. BuildCrystalReport
' instead copies history rows into a typed dataset, binds it to rptRekap.rpt, fills four report
' parameters and shows the viewer dialog.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class ReportForm
    Inherits Form

    ''' <summary>
    ''' Detail text export: each printed record writes a data line and a blank line, each followed
    ''' by the same page-break check, and the file ends with a dashed rule, a grand-total line and
    ''' another rule. With an empty result the loop never runs, so Starts is still 66 when the first
    ''' rule is printed. It then becomes 67, the header is written only at that point, and the file
    ''' opens with a rule line above the first page header.
    ''' </summary>
    Public Sub ExportDetailTextReport()
        Dim Starts, number, no As Integer
        ' Starting above the 65-line limit forces the first loop pass to write the page header
        ' before any data line.
        Starts = 66
        no = 0
        number = FreeFile()
        ' Same path as ExportSummaryTextReport, so each export overwrites the file the other
        ' produced; OpenMode.Output creates or truncates it.
        Dim filename = CurDir() & "\Report\lap.txt"
        FileOpen(number, filename, OpenMode.Output)
        ' The Finally block closes the file even when the query or a conversion throws; the
        ' exception still propagates, so Notepad is not started in that case.
        Try
        ' Sums bersih into jmli for each group of the listed columns; convert(date,tgl) drops the
        ' time, so rows on the To date itself fall inside the BETWEEN range. Rows come newest
        ' first.
        _commandText = "select nopo,tp,convert(date,tgl) as tgla,  c.nm as nmc,nopl,convert(date,tglb) as tglb,nomb,kdbb,sum(bersih) jmli from pl a" & _
            " join pl1 b on a.id=b.id join pp on b.nopp=pp.nopp join as_customer c on b.kdsp=c.kd where convert(date,tgl) " & _
            "between '" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "' and '" & Format(ToDatePicker.Value, AppSettings.DateFormat) & "' group by nopo,tp,tgl, c.nm, nopl, tglb, nomb, kdbb order by tgl desc"
        ' Removes rows left from any earlier run before refilling, so table 0 holds only this
        ' query's result.
        SourceDataSet06.Clear()
        _queryExecutor.FillDataSet(_commandText, SourceDataSet06)
        Dim ic As Integer = SourceDataSet06.Tables(0).Rows.Count - 1
        Dim jmlr As Double = 0
        For a = 0 To ic
            ' Page-break pattern repeated after every printed line: when Starts passes 65 the
            ' header is written with the current no, no advances, and Starts restarts at 13,
            ' giving 53 body lines per page (13 up to 66).
            If Starts > 65 Then
                Call WriteDetailPageHeader(number, no)
                no = no + 1
                Starts = 13
            End If
            ' A row is printed only when the next row has a different nopo, or when it is the last
            ' row; earlier rows of a run of equal nopo values are skipped and their jmli is not
            ' added to jmlr. Example: nopo A, A, B prints rows 1 and 2 only, so the total is
            ' jmli(1)+jmli(2).
            If a < SourceDataSet06.Tables(0).Rows.Count - 1 Then
                If SourceDataSet06.Tables(0).Rows(a)("nopo") <> SourceDataSet06.Tables(0).Rows(a + 1)("nopo") Then
                    ' Widths 10,10,10,10,35,15,25,20,11,10 line up with the header from
                    ' WriteDetailPageHeader; the 20-wide Total column stays blank and jmli goes
                    ' under Berat. Format "###" rounds to a whole number without separators, so
                    ' 1234.6 prints as 1235 and 0 prints as an empty cell.
                    Print(number, " " & AppSettings.PadColumn(CStr(SourceDataSet06.Tables(0).Rows(a)("nopo")), 10, False) & " " & AppSettings.PadColumn(CStr(SourceDataSet06.Tables(0).Rows(a)("tp")), 10, False) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet06.Tables(0).Rows(a)("tgla")), 10), 10, False) & " " & AppSettings.PadColumn(CStr(SourceDataSet06.Tables(0).Rows(a)("nopl")), 10, False) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet06.Tables(0).Rows(a)("nmc")), 35), 35, False) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet06.Tables(0).Rows(a)("nomb")), 15), 15, False) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet06.Tables(0).Rows(a)("kdbb")), 25), 25, False) & " " & AppSettings.PadColumn(" ", 20, True) & " " & AppSettings.PadColumn(Format(CDbl(SourceDataSet06.Tables(0).Rows(a)("jmli")), "###"), 11, True) & " " & AppSettings.PadColumn(CStr(SourceDataSet06.Tables(0).Rows(a)("tglb")), 10, False))
                    Starts = Starts + 1
                    If Starts > 65 Then
                        Call WriteDetailPageHeader(number, no)
                        no = no + 1
                        Starts = 13
                    End If
                    Print(number, "")
                    Starts = Starts + 1
                    If Starts > 65 Then
                        Call WriteDetailPageHeader(number, no)
                        no = no + 1
                        Starts = 13
                    End If
                    ' Only rows that were printed add to the grand total.
                    jmlr += CDbl(SourceDataSet06.Tables(0).Rows(a)("jmli"))
                End If
            Else
                ' Last row: printed without a comparison because no following row exists; the
                ' layout is identical to the line above.
                Print(number, " " & AppSettings.PadColumn(CStr(SourceDataSet06.Tables(0).Rows(a)("nopo")), 10, False) & " " & AppSettings.PadColumn(CStr(SourceDataSet06.Tables(0).Rows(a)("tp")), 10, False) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet06.Tables(0).Rows(a)("tgla")), 10), 10, False) & " " & AppSettings.PadColumn(CStr(SourceDataSet06.Tables(0).Rows(a)("nopl")), 10, False) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet06.Tables(0).Rows(a)("nmc")), 35), 35, False) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet06.Tables(0).Rows(a)("nomb")), 15), 15, False) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet06.Tables(0).Rows(a)("kdbb")), 25), 25, False) & " " & AppSettings.PadColumn(" ", 20, True) & " " & AppSettings.PadColumn(Format(CDbl(SourceDataSet06.Tables(0).Rows(a)("jmli")), "###"), 11, True) & " " & AppSettings.PadColumn(CStr(SourceDataSet06.Tables(0).Rows(a)("tglb")), 10, False))
                Starts = Starts + 1
                If Starts > 65 Then
                    Call WriteDetailPageHeader(number, no)
                    no = no + 1
                    Starts = 13
                End If
                Print(number, "")
                Starts = Starts + 1
                If Starts > 65 Then
                    Call WriteDetailPageHeader(number, no)
                    no = no + 1
                    Starts = 13
                End If
                jmlr += CDbl(SourceDataSet06.Tables(0).Rows(a)("jmli"))
            End If
        Next
        ' Footer lines are counted and checked like data lines, so the footer can move onto a new
        ' page.
        Print(number, " " & StrDup(170, "-"))
        Starts = Starts + 1
        If Starts > 65 Then
            Call WriteDetailPageHeader(number, no)
            no = no + 1
            Starts = 13
        End If
        ' The blank pads push the total into the last right-aligned 11-wide slot; "##,#0" groups
        ' thousands with no decimals, so 12345.4 prints as 12,345.
        Print(number, " " & AppSettings.PadColumn("", 96, False) & " " & AppSettings.PadColumn(" ", 11, True) & " " & AppSettings.PadColumn(" ", 20, True) & " " & AppSettings.PadColumn(" ", 11, True) & " " & AppSettings.PadColumn(Format(jmlr, "##,#0"), 11, True))
        Starts = Starts + 1
        If Starts > 65 Then
            Call WriteDetailPageHeader(number, no)
            no = no + 1
            Starts = 13
        End If
        Print(number, " " & StrDup(170, "-"))
        Starts = Starts + 1
        If Starts > 65 Then
            Call WriteDetailPageHeader(number, no)
            no = no + 1
            Starts = 13
        End If
        ' Ends the file with Chr(18), the same character each page header starts with.
        Print(number, Chr(18))
        Finally
            FileClose(number)
        End Try
        ' SelectedIndex 0 passes the file to Notepad's /p print option, 1 opens it for viewing,
        ' and any other index leaves the file on disk without opening it.
        If OpenModeCombo.SelectedIndex = 0 Then
            Shell("notepad.exe /p " & filename, AppWinStyle.MaximizedFocus)
        End If
        If OpenModeCombo.SelectedIndex = 1 Then
            Shell("notepad.exe """ & filename & """", AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' Writes one page header. The argument no is the count of pages already started, so the first
    ''' call (no = 0) prints Page : 1 with no form feed, and a call with no = 2 emits Chr(12) (form
    ''' feed) and prints Page : 3. Because no is ByVal, the increments here only change the printed
    ''' number; the caller advances its own counter.
    ''' </summary>
    Public Sub WriteDetailPageHeader(ByVal number As Integer, ByVal no As Integer)
        If no = 0 Then
            no = no + 1
            Print(number, Chr(18))
            Print(number, " " & Strings.Left(AppSettings.CompanyName, 80))
            Print(number, " " & AppSettings.CompanyAddress)
            Print(number, "")
            Print(number, Chr(15))
            ' Shows both picker values in their default text form, left-aligned in 50 characters,
            ' with the page number right-aligned in the next 80.
            Print(number, " " & AppSettings.PadColumn("" & FromDatePicker.Value & "-" & ToDatePicker.Value, 50, False) & AppSettings.PadColumn("Page : " & no, 80, True))
            Print(number, " " & StrDup(170, "-"))
            Print(number, " " & AppSettings.PadColumn("No. POL", 10, False) & " " & AppSettings.PadColumn("Type/Truk", 10, False) & " " & AppSettings.PadColumn("Tgl. Muat", 10, False) & " " & AppSettings.PadColumn("No. PL", 10, False) & " " & AppSettings.PadColumn("Customer", 35, False) & " " & AppSettings.PadColumn("No. Bukti", 15, False) & " " & AppSettings.PadColumn("Kd. Barang", 25, False) & " " & AppSettings.PadColumn("Total", 20, False) & " " & AppSettings.PadColumn("Berat", 11, True) & " " & AppSettings.PadColumn("Tgl. Kirim", 10, False))
            Print(number, " " & StrDup(170, "-"))
        Else
            ' The form feed ends the previous page; apart from it, this branch prints the same
            ' lines as the first-page branch.
            Print(number, Chr(12)) : no = no + 1
            Print(number, Chr(18))
            Print(number, " " & Strings.Left(AppSettings.CompanyName, 80))
            Print(number, " " & AppSettings.CompanyAddress)
            Print(number, "")
            Print(number, Chr(15))
            Print(number, " " & AppSettings.PadColumn("" & FromDatePicker.Value & "-" & ToDatePicker.Value, 50, False) & AppSettings.PadColumn("Page : " & no, 80, True))
            Print(number, " " & StrDup(170, "-"))
            Print(number, " " & AppSettings.PadColumn("No. POL", 10, False) & " " & AppSettings.PadColumn("Type/Truk", 10, False) & " " & AppSettings.PadColumn("Tgl. Muat", 10, False) & " " & AppSettings.PadColumn("No. PL", 10, False) & " " & AppSettings.PadColumn("Customer", 35, False) & " " & AppSettings.PadColumn("No. Bukti", 15, False) & " " & AppSettings.PadColumn("Kd. Barang", 25, False) & " " & AppSettings.PadColumn("Total", 20, False) & " " & AppSettings.PadColumn("Berat", 11, True) & " " & AppSettings.PadColumn("Tgl. Kirim", 10, False))
            Print(number, " " & StrDup(170, "-"))
        End If
    End Sub

    ''' <summary>
    ''' Builds the recap Crystal report from plhistory for the picked dates, optionally limited to
    ''' one customer name, and shows it modally in ReportConfig.
    ''' </summary>
    Public Sub BuildCrystalReport()
        Dim da1 As DataSet = CreateDataSet()
        _commandText = "select nopo,tp,cast(tgl as date) as tgla, shw, c.nm nmc, nopl,convert(date, tglb) as tglb, " &
            "nomb, jmli, bsk, upjo, uppa, upjoid, uppaid from plhistory a join pl1 b on " &
            "a.id=b.id join pp on b.nopp=pp.nopp " &
            "join aS_customer c on pp.kdsp=c.kd " &
            "where cast(tgl as date) between '" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "' and '" & Format(ToDatePicker.Value, AppSettings.DateFormat) & "' "
        ' Any text other than exactly "ALL" filters on the customer name; single quotes are
        ' doubled so a name containing an apostrophe stays one SQL string literal.
        If CategoryComboBox.Text <> "ALL" Then
            _commandText = _commandText & "and c.nm ='" & Replace(CategoryComboBox.Text, "'", "''") & "'"
        End If
        _queryExecutor.FillDataSet(_commandText, da1)
        Dim ds As New TypedDataSet
        Dim ic As Integer
        Dim do2 As ReportDocument
        Dim paramValues As ParameterValues
        Dim paramValue As ParameterDiscreteValue
        ' Copies by column position: column b of the query result goes to column b of DataTable1,
        ' so the order of the 14 selected columns decides which DataTable1 column each value lands
        ' in. An empty result leaves nothing copied, and the report is still shown.
        ic = da1.Tables(0).Rows.Count - 1
        For a As Integer = 0 To ic
            ds.Tables("DataTable1").Rows.Add()
            For b As Integer = 0 To da1.Tables(0).Columns.Count - 1
                ds.Tables("DataTable1").Rows(a)(b) = da1.Tables(0).Rows(a)(b)
            Next
        Next
        do2 = New ReportDocument
        ' Drops the last nine characters of the working folder before adding \Print\rptRekap.rpt;
        ' for C:\Apps\Release1 (last nine characters \Release1) the file loaded is
        ' C:\Apps\Print\rptRekap.rpt. The text exports use CurDir() without this trimming.
        do2.Load(Strings.Left(CurDir(), Len(CurDir()) - 9) & "\Print\rptRekap.rpt")
        do2.SetDataSource(ds)

        ' The same ParameterDiscreteValue object is reused for all four parameters; each field's
        ' current values are cleared, given the object, and applied before its Value is changed
        ' for the next field.
        paramValues = New ParameterValues
        paramValue = New ParameterDiscreteValue
        paramValue.Value = AppSettings.CompanyName
        Dim copyRightField As ParameterFieldDefinition = do2.DataDefinition.ParameterFields("CopyRight")
        paramValues = copyRightField.CurrentValues
        paramValues.Clear()
        paramValues.Add(paramValue)
        copyRightField.ApplyCurrentValues(paramValues)

        paramValue.Value = FromDatePicker.Value
        Dim fromField As ParameterFieldDefinition = do2.DataDefinition.ParameterFields("Dari")
        paramValues = fromField.CurrentValues
        paramValues.Clear()
        paramValues.Add(paramValue)
        fromField.ApplyCurrentValues(paramValues)

        paramValue.Value = ToDatePicker.Value
        Dim toField As ParameterFieldDefinition = do2.DataDefinition.ParameterFields("Ke")
        paramValues = toField.CurrentValues
        paramValues.Clear()
        paramValues.Add(paramValue)
        toField.ApplyCurrentValues(paramValues)

        ' Passes the combo text unchanged, so the report receives "ALL" when no customer filter
        ' was applied.
        paramValue.Value = CategoryComboBox.Text
        Dim customerField As ParameterFieldDefinition = do2.DataDefinition.ParameterFields("Customer")
        paramValues = customerField.CurrentValues
        paramValues.Clear()
        paramValues.Add(paramValue)
        customerField.ApplyCurrentValues(paramValues)

        ReleaseViewerReport()
        ' Binds the new document, refreshes the viewer, then blocks in ShowDialog until the user
        ' closes the dialog.
        ReportConfig.ReportViewer.ReportSource = do2
        ReportConfig.ReportViewer.Refresh()
        ReportConfig.ShowDialog()
    End Sub

    ''' <summary>
    ''' Summary text export: same flow, paging and run-of-nopo rule as ExportDetailTextReport. It
    ''' adds shw to the grouping and to each line, widens customer names to 45 and the rules to 190,
    ''' prints lines without a leading space, and prints the grand total with two decimals.
    ''' </summary>
    Public Sub ExportSummaryTextReport()
        Dim Starts, number, no As Integer
        Starts = 66
        no = 0
        number = FreeFile()
        Dim filename = CurDir() & "\Report\lap.txt"
        FileOpen(number, filename, OpenMode.Output)
        Try
        ' Matches the detail query except that shw is selected and grouped on, so rows that differ
        ' only in shw become separate groups.
        _commandText = "select nopo,tp,convert(date,tgl) as tgla, c.nm as nmc, nopl,convert(date,tglb) as tglb,nomb,kdbb,sum(bersih) jmli,shw from pl a" & _
            " join pl1 b on a.id=b.id join pp on b.nopp=pp.nopp join as_customer c on b.kdsp=c.kd  where convert(date,tgl)" & _
            " between '" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "' and '" & Format(ToDatePicker.Value, AppSettings.DateFormat) & "' group by nopo,tp,tgl, c.nm, nopl, tglb, nomb, kdbb,shw order by tgl desc"
        SourceDataSet07.Clear()
        _queryExecutor.FillDataSet(_commandText, SourceDataSet07)
        Dim ic As Integer = SourceDataSet07.Tables(0).Rows.Count - 1
        Dim jmlr As Double = 0
        For a = 0 To ic
            If Starts > 65 Then
                Call WriteSummaryPageHeader(number, no)
                no = no + 1
                Starts = 13
            End If
            If a < SourceDataSet07.Tables(0).Rows.Count - 1 Then
                ' Run-of-nopo rule as in the detail export: only the last row of adjacent equal
                ' nopo values is printed and totalled.
                If SourceDataSet07.Tables(0).Rows(a)("nopo") <> SourceDataSet07.Tables(0).Rows(a + 1)("nopo") Then
                    ' jmli appears twice: formatted with "##,#0" in the 11-wide Berat column, and
                    ' as its raw text cut to 30 characters under Total. A weight of 1234.4 shows
                    ' as 1,234 in the first and 1234.4 in the second.
                    Print(number, AppSettings.PadColumn(CStr(SourceDataSet07.Tables(0).Rows(a)("nopo")), 10, False) & " " & AppSettings.PadColumn(CStr(SourceDataSet07.Tables(0).Rows(a)("tp")), 10, False) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet07.Tables(0).Rows(a)("tgla")), 10), 10, False) & " " & AppSettings.PadColumn(CStr(SourceDataSet07.Tables(0).Rows(a)("nopl")), 10, False) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet07.Tables(0).Rows(a)("nmc")), 45), 45, False) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet07.Tables(0).Rows(a)("nomb")), 15), 15, False) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet07.Tables(0).Rows(a)("kdbb")), 25), 25, False) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet07.Tables(0).Rows(a)("shw")), 10), 10, False) & " " & AppSettings.PadColumn(Format(CDbl(SourceDataSet07.Tables(0).Rows(a)("jmli")), "##,#0"), 11, True) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet07.Tables(0).Rows(a)("jmli")), 30), 30, False) & " " & AppSettings.PadColumn(CStr(SourceDataSet07.Tables(0).Rows(a)("tglb")), 10, False))
                    Starts = Starts + 1
                    If Starts > 65 Then
                        Call WriteSummaryPageHeader(number, no)
                        no = no + 1
                        Starts = 13
                    End If
                    Print(number, "")
                    Starts = Starts + 1
                    If Starts > 65 Then
                        Call WriteSummaryPageHeader(number, no)
                        no = no + 1
                        Starts = 13
                    End If
                    jmlr += CDbl(SourceDataSet07.Tables(0).Rows(a)("jmli"))
                End If
            Else
                Print(number, AppSettings.PadColumn(CStr(SourceDataSet07.Tables(0).Rows(a)("nopo")), 10, False) & " " & AppSettings.PadColumn(CStr(SourceDataSet07.Tables(0).Rows(a)("tp")), 10, False) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet07.Tables(0).Rows(a)("tgla")), 10), 10, False) & " " & AppSettings.PadColumn(CStr(SourceDataSet07.Tables(0).Rows(a)("nopl")), 10, False) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet07.Tables(0).Rows(a)("nmc")), 45), 45, False) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet07.Tables(0).Rows(a)("nomb")), 15), 15, False) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet07.Tables(0).Rows(a)("kdbb")), 25), 25, False) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet07.Tables(0).Rows(a)("shw")), 10), 10, False) & " " & AppSettings.PadColumn(Format(CDbl(SourceDataSet07.Tables(0).Rows(a)("jmli")), "##,#0"), 11, True) & " " & AppSettings.PadColumn(Strings.Left(CStr(SourceDataSet07.Tables(0).Rows(a)("jmli")), 30), 30, False) & " " & AppSettings.PadColumn(CStr(SourceDataSet07.Tables(0).Rows(a)("tglb")), 10, False))
                Starts = Starts + 1
                If Starts > 65 Then
                    Call WriteSummaryPageHeader(number, no)
                    no = no + 1
                    Starts = 13
                End If
                Print(number, "")
                Starts = Starts + 1
                If Starts > 65 Then
                    Call WriteSummaryPageHeader(number, no)
                    no = no + 1
                    Starts = 13
                End If
                jmlr += CDbl(SourceDataSet07.Tables(0).Rows(a)("jmli"))
            End If
        Next
        ' The 190-character rule matches the summary header; each footer line is still counted for
        ' page breaks.
        Print(number, StrDup(190, "-"))
        Starts = Starts + 1
        If Starts > 65 Then
            Call WriteSummaryPageHeader(number, no)
            no = no + 1
            Starts = 13
        End If
        ' Padding widths 96, 11, 31 and 21 place the total in the last 11-wide slot; "###,##0.00"
        ' keeps two decimals, so 12345.4 prints as 12,345.40.
        Print(number, AppSettings.PadColumn("", 96, False) & " " & AppSettings.PadColumn(" ", 11, True) & " " & AppSettings.PadColumn(" ", 31, True) & " " & AppSettings.PadColumn(" ", 21, True) & " " & AppSettings.PadColumn(Format(jmlr, "###,##0.00"), 11, True))
        Starts = Starts + 1
        If Starts > 65 Then
            Call WriteSummaryPageHeader(number, no)
            no = no + 1
            Starts = 13
        End If
        Print(number, StrDup(190, "-"))
        Starts = Starts + 1
        If Starts > 65 Then
            Call WriteSummaryPageHeader(number, no)
            no = no + 1
            Starts = 13
        End If
        Print(number, Chr(18))
        Finally
            FileClose(number)
        End Try
        ' Same Notepad choice by SelectedIndex as in the detail export.
        If OpenModeCombo.SelectedIndex = 0 Then
            Shell("notepad.exe /p " & filename, AppWinStyle.MaximizedFocus)
        End If
        If OpenModeCombo.SelectedIndex = 1 Then
            Shell("notepad.exe """ & filename & """", AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' Summary counterpart of WriteDetailPageHeader with the same handling of no (0 gives Page : 1
    ''' without a form feed, and later calls start with Chr(12)). Its column row adds Shw, widens
    ''' Customer to 45 and puts a 30-wide Total after Berat, matching the summary data lines.
    ''' </summary>
    Public Sub WriteSummaryPageHeader(ByVal number As Integer, ByVal no As Integer)
        If no = 0 Then
            no = no + 1
            Print(number, Chr(18))
            Print(number, Strings.Left(AppSettings.CompanyName, 80))
            Print(number, AppSettings.CompanyAddress)
            Print(number, "")
            Print(number, Chr(15))
            Print(number, AppSettings.PadColumn("" & FromDatePicker.Value & "-" & ToDatePicker.Value, 50, False) & AppSettings.PadColumn("Page : " & no, 80, True))
            Print(number, StrDup(190, "-"))
            Print(number, AppSettings.PadColumn("No. POL", 10, False) & " " & AppSettings.PadColumn("Type/Truk", 10, False) & " " & AppSettings.PadColumn("Tgl. Muat", 10, False) & " " & AppSettings.PadColumn("No. PL", 10, False) & " " & AppSettings.PadColumn("Customer", 45, False) & " " & AppSettings.PadColumn("No. Bukti", 15, False) & " " & AppSettings.PadColumn("Kd. Barang", 25, False) & " " & AppSettings.PadColumn("Shw", 10, False) & " " & AppSettings.PadColumn("Berat", 11, True) & " " & AppSettings.PadColumn("Total", 30, False) & " " & AppSettings.PadColumn("Tgl. Kirim", 10, False))
            Print(number, StrDup(190, "-"))
        Else
            Print(number, Chr(12)) : no = no + 1
            Print(number, Chr(18))
            Print(number, Strings.Left(AppSettings.CompanyName, 80))
            Print(number, AppSettings.CompanyAddress)
            Print(number, "")
            Print(number, Chr(15))
            Print(number, AppSettings.PadColumn("" & FromDatePicker.Value & "-" & ToDatePicker.Value, 50, False) & AppSettings.PadColumn("Page : " & no, 80, True))
            Print(number, StrDup(190, "-"))
            Print(number, AppSettings.PadColumn("No. POL", 10, False) & " " & AppSettings.PadColumn("Type/Truk", 10, False) & " " & AppSettings.PadColumn("Tgl. Muat", 10, False) & " " & AppSettings.PadColumn("No. PL", 10, False) & " " & AppSettings.PadColumn("Customer", 45, False) & " " & AppSettings.PadColumn("No. Bukti", 15, False) & " " & AppSettings.PadColumn("Kd. Barang", 25, False) & " " & AppSettings.PadColumn("Shw", 10, False) & " " & AppSettings.PadColumn("Berat", 11, True) & " " & AppSettings.PadColumn("Total", 30, False) & " " & AppSettings.PadColumn("Tgl. Kirim", 10, False))
            Print(number, StrDup(190, "-"))
        End If
    End Sub
End Class

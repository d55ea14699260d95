' Produces bus challan listings for the date range chosen on the form, either as fixed-width text
' files for a line printer or as a Crystal Reports view. ExportDetailReport and
' ExportSummaryReport each fill a form-level dataset through _queryExecutor. For each kept row
' they write one padded line and a blank line to a file opened with the legacy FreeFile/FileOpen
' API, calling their page-header routine whenever a local line counter passes 65. The header
' routines receive the file number and the count of headers already written, and print that count
' plus one as the page number. ShowCrystalReport instead copies the query rows into a typed
' dataset, binds it to a report document, sets the report parameters and hands the document to the
' viewer on the ReportConfig form.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class ReportForm
    Inherits Form

    'dts vehicle
    Public Sub ExportDetailReport()
        ' The counter starts at 66, above the 65 limit, so the first pass of the loop writes the
        ' page-one header before any row. pg_no counts the headers already written, not the page
        ' being printed.
        Dim fnt_sz As Integer = 66
        Dim pg_no As Integer = 0
        Dim save_text As String
        Dim objstreamwriter As Integer
        ' FreeFile returns an unused file number, and OpenMode.Output creates or truncates the
        ' file, so every run replaces the previous dts_vehicle_dtl output in the startup folder.
        objstreamwriter = FreeFile()
        save_text = Application.StartupPath & "\dts_vehicle_dtl"
        FileOpen(objstreamwriter, save_text, OpenMode.Output)
        ' The Try has no Catch: if the query or a write throws, Finally still closes the file
        ' number, the exception leaves the method, and the Notepad step at the end is never
        ' reached.
        Try
        ' ExportSummaryReport and ShowCrystalReport build the same date-range command text, with
        ' both picker values formatted through AppSettings.DateFormat.
        _commandText = "select [dbo].[udf_ddmmyyyy]" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "','+" & Format(ToDatePicker.Value, AppSettings.DateFormat) & "') as date"
        ' Clearing first keeps rows left in the form-level dataset by an earlier run out of this
        ' listing.
        SourceDataSet08.Clear()
        _queryExecutor.FillDataSet(_commandText, SourceDataSet08)
        ' With no rows x is -1 and the loop is skipped, so the first closing rule is written
        ' before any header; the counter check after that rule then writes the page-one header
        ' above the 0.00 total.
        Dim x As Integer = SourceDataSet08.Tables(0).Rows.Count - 1
        Dim br_chlln As Double = 0.0
        For i As Integer = 0 To x
            ' Only the very first iteration can enter here, since every later increment is
            ' followed by its own check that already resets the counter to 13.
            If fnt_sz > 65 Then
                Call WritePageHeader(objstreamwriter, pg_no)
                pg_no = pg_no + 1
                fnt_sz = 13
            End If
            ' Every row but the last is printed only when its delv_loc1 differs from the next
            ' row's ho_bu_flg; a matching row is skipped entirely and left out of the freight
            ' total. The last row has no successor and always takes the Else branch.
            If i < SourceDataSet08.Tables(0).Rows.Count - 1 Then
                If Not (SourceDataSet08.Tables(0).Rows(i)("delv_loc1") = SourceDataSet08.Tables(0).Rows(i + 1)("ho_bu_flg")) Then
                    ' Fields are cut with Strings.Left where used and padded by
                    ' AppSettings.PadText to widths 10, 10, 10, 10, 20, 25, 15, 25 and 11, the
                    ' same widths WritePageHeader uses for its captions. The amount has two
                    ' decimals, so 1234.5 prints as 1234.50.
                    PrintLine(objstreamwriter, AppSettings.PadText(SourceDataSet08.Tables(0).Rows(i)("delv_loc1"), 10, False) & "" &
                        AppSettings.PadText(SourceDataSet08.Tables(0).Rows(i)(""), 10, False) & "" &
                        AppSettings.PadText(Strings.Left(SourceDataSet08.Tables(0).Rows(i)(""), 10), 10, False) & "" &
                        AppSettings.PadText(SourceDataSet08.Tables(0).Rows(i)(""), 10, False) & "" &
                        AppSettings.PadText(Strings.Left(SourceDataSet08.Tables(0).Rows(i)(""), 20), 20, False) & "" &
                        AppSettings.PadText(Strings.Left(SourceDataSet08.Tables(0).Rows(i)(""), 25), 25, False) & "" &
                        AppSettings.PadText(Strings.Left(SourceDataSet08.Tables(0).Rows(i)(""), 15), 15, False) & "" &
                        AppSettings.PadText(Strings.Left(SourceDataSet08.Tables(0).Rows(i)(""), 25), 25, False) & "" &
                        AppSettings.PadText(Format(Val(SourceDataSet08.Tables(0).Rows(i)("")), "########0.00"), 11, True))
                    ' Each printed line bumps the counter and is checked at once, so a page break
                    ' can fall between a row and its blank spacer. After a reset to 13, increments
                    ' 14 through 66 allow 53 counted lines, about 26 rows with spacers, before the
                    ' next header.
                    fnt_sz = fnt_sz + 1
                    If fnt_sz > 65 Then
                        Call WritePageHeader(objstreamwriter, pg_no)
                        pg_no = pg_no + 1
                        fnt_sz = 13
                    End If
                    PrintLine(objstreamwriter, "")
                    fnt_sz = fnt_sz + 1
                    If fnt_sz > 65 Then
                        Call WritePageHeader(objstreamwriter, pg_no)
                        pg_no = pg_no + 1
                        fnt_sz = 13
                    End If
                    ' The total is summed with Val, so a text value that Val cannot read as a
                    ' number adds 0.
                    br_chlln += Val(SourceDataSet08.Tables(0).Rows(i)(""))
                End If
            Else
                ' This branch uses the same line layout as the kept-row branch, so a width change
                ' has to be made in both places and in WritePageHeader's captions.
                PrintLine(objstreamwriter, AppSettings.PadText(SourceDataSet08.Tables(0).Rows(i)("delv_loc1"), 10, False) & "" &
                    AppSettings.PadText(SourceDataSet08.Tables(0).Rows(i)(""), 10, False) & "" &
                    AppSettings.PadText(Strings.Left(SourceDataSet08.Tables(0).Rows(i)(""), 10), 10, False) & "" &
                    AppSettings.PadText(SourceDataSet08.Tables(0).Rows(i)(""), 10, False) & "" &
                    AppSettings.PadText(Strings.Left(SourceDataSet08.Tables(0).Rows(i)(""), 20), 20, False) & "" &
                    AppSettings.PadText(Strings.Left(SourceDataSet08.Tables(0).Rows(i)(""), 25), 25, False) & "" &
                    AppSettings.PadText(Strings.Left(SourceDataSet08.Tables(0).Rows(i)(""), 15), 15, False) & "" &
                    AppSettings.PadText(Strings.Left(SourceDataSet08.Tables(0).Rows(i)(""), 25), 25, False) & "" &
                    AppSettings.PadText(Format(Val(SourceDataSet08.Tables(0).Rows(i)("")), "########0.00"), 11, True))
                fnt_sz = fnt_sz + 1
                If fnt_sz > 65 Then
                    Call WritePageHeader(objstreamwriter, pg_no)
                    pg_no = pg_no + 1
                    fnt_sz = 13
                End If
                PrintLine(objstreamwriter, "")
                fnt_sz = fnt_sz + 1
                If fnt_sz > 65 Then
                    Call WritePageHeader(objstreamwriter, pg_no)
                    pg_no = pg_no + 1
                    fnt_sz = 13
                End If
                br_chlln += Val(SourceDataSet08.Tables(0).Rows(i)(""))
            End If
        Next
        ' The footer is a 145-dash rule, the grand total, a second rule and Chr(18). Each of these
        ' lines runs the same counter check, so the footer can spill onto a new page under its own
        ' header.
        PrintLine(objstreamwriter, StrDup(145, "-"))
        fnt_sz = fnt_sz + 1
        If fnt_sz > 65 Then
            Call WritePageHeader(objstreamwriter, pg_no)
            pg_no = pg_no + 1
            fnt_sz = 13
        End If
        ' Blank fields of 95, 6, 11 and 16 characters put the two-decimal total after 128 padded
        ' characters, so a total of 25000 prints as 25000.00 in an 11-wide field.
        PrintLine(objstreamwriter, AppSettings.PadText("", 95, False) & "" &
            AppSettings.PadText("", 6, True) & "" &
            AppSettings.PadText("", 11, True) & "" &
            AppSettings.PadText("", 16, True) & "" &
            AppSettings.PadText(Format(br_chlln, "########0.00"), 11, True))
        fnt_sz = fnt_sz + 1
        If fnt_sz > 65 Then
            Call WritePageHeader(objstreamwriter, pg_no)
            pg_no = pg_no + 1
            fnt_sz = 13
        End If
        PrintLine(objstreamwriter, StrDup(145, "-"))
        fnt_sz = fnt_sz + 1
        If fnt_sz > 65 Then
            Call WritePageHeader(objstreamwriter, pg_no)
            pg_no = pg_no + 1
            fnt_sz = 13
        End If
        ' This matches the Chr(18) that every header writes before the company name.
        PrintLine(objstreamwriter, Chr(18))
        Finally
            FileClose(objstreamwriter)
        End Try
        ' The file is already closed here. Index 0 opens it in a maximized Notepad through cmd
        ' start, with LIST as the window title. Index 1 starts Notepad with the /p switch and a
        ' fixed printer name. Any other index leaves the file on disk only. Shell does not wait,
        ' so the method returns while Notepad runs.
        If OpenModeCombo.SelectedIndex = 0 Then
            Shell("cmd /c start ""LIST"" /MAX NOTEPAD.EXE " & save_text, AppWinStyle.MaximizedFocus)
        End If
        If OpenModeCombo.SelectedIndex = 1 Then
            Shell("C:\Windows\System32\notepad.exe " & save_text & " /p ""LaserJet 1018""", AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' Writes one page header to the open file number, given how many headers the caller has
    ''' already written. For 0 it prints page 1 with no leading form feed. Otherwise it prints
    ''' Chr(12), the ASCII form feed, then the same block numbered pg_no + 1, so a call with 1
    ''' prints Page No : 2. pg_no is ByVal, so the increment never reaches the caller, which keeps
    ''' its own count.
    ''' </summary>
    Public Sub WritePageHeader(ByVal objstreamwriter As Integer, ByVal pg_no As Integer)
        If pg_no = 0 Then
            pg_no = pg_no + 1
            PrintLine(objstreamwriter, Chr(18))
            PrintLine(objstreamwriter, Strings.Left(AppSettings.CompanyName, 80))
            PrintLine(objstreamwriter, AppSettings.CompanyAddress)
            PrintLine(objstreamwriter, "")
            PrintLine(objstreamwriter, Chr(15))
            ' The From and To values use the pickers' default DateTime text rather than
            ' AppSettings.DateFormat and fill a 50-wide field, followed by the page number in an
            ' 80-wide field.
            PrintLine(objstreamwriter, AppSettings.PadText("From :" & FromDatePicker.Value & ", To :" & ToDatePicker.Value, 50, False) & AppSettings.PadText("Page No : " & pg_no, 80, True))
            PrintLine(objstreamwriter, StrDup(145, "-"))
            PrintLine(objstreamwriter, AppSettings.PadText("Bus Challan No", 10, False) & "" &
                AppSettings.PadText("Transp.Name", 10, False) & "" &
                AppSettings.PadText("From Loc", 10, False) & "" &
                AppSettings.PadText("To Loc", 10, False) & "" &
                AppSettings.PadText("Consignor", 20, False) & "" &
                AppSettings.PadText("Consignee", 25, False) & "" &
                AppSettings.PadText("Articles", 15, False) & "" &
                AppSettings.PadText("Weight", 25, False) & "" &
                AppSettings.PadText("Freight", 11, True))
            PrintLine(objstreamwriter, StrDup(145, "-"))
            ' Exit Sub skips the continuation branch, and that branch repeats this block exactly
            ' except for the form feed before it.
            Exit Sub
        Else
            PrintLine(objstreamwriter, Chr(12))
            pg_no = pg_no + 1
            PrintLine(objstreamwriter, Chr(18))
            'header
            PrintLine(objstreamwriter, Strings.Left(AppSettings.CompanyName, 80))
            PrintLine(objstreamwriter, AppSettings.CompanyAddress)
            PrintLine(objstreamwriter, "")
            PrintLine(objstreamwriter, Chr(15))
            PrintLine(objstreamwriter, AppSettings.PadText("From :" & FromDatePicker.Value & ", To :" & ToDatePicker.Value, 50, False) & AppSettings.PadText("Page No : " & pg_no, 80, True))
            PrintLine(objstreamwriter, StrDup(145, "-"))
            PrintLine(objstreamwriter, AppSettings.PadText("Bus Challan No", 10, False) & "" &
                AppSettings.PadText("Transp.Name", 10, False) & "" &
                AppSettings.PadText("From Loc", 10, False) & "" &
                AppSettings.PadText("To Loc", 10, False) & "" &
                AppSettings.PadText("Consignor", 20, False) & "" &
                AppSettings.PadText("Consignee", 25, False) & "" &
                AppSettings.PadText("Articles", 15, False) & "" &
                AppSettings.PadText("Weight", 25, False) & "" &
                AppSettings.PadText("Freight", 11, True))
            PrintLine(objstreamwriter, StrDup(145, "-"))
        End If
    End Sub

    ''' <summary>
    ''' Follows the same flow as ExportDetailReport, but it fills SourceDataSet09 and writes to
    ''' dts_vehicle_sum. It keeps a row only when its delv_loc1 differs from the next row's lr_no,
    ''' and lays out eleven columns between 190-dash rules using WriteSummaryPageHeader2.
    ''' </summary>
    Public Sub ExportSummaryReport()
        Dim fnt_sz As Integer = 66
        Dim pg_no As Integer = 0
        Dim save_text As String
        Dim objstreamwriter As Integer
        objstreamwriter = FreeFile()
        save_text = Application.StartupPath & "\dts_vehicle_sum"
        FileOpen(objstreamwriter, save_text, OpenMode.Output)
        Try
        _commandText = "select [dbo].[udf_ddmmyyyy]" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "','+" & Format(ToDatePicker.Value, AppSettings.DateFormat) & "') as date"
        SourceDataSet09.Clear()
        _queryExecutor.FillDataSet(_commandText, SourceDataSet09)
        Dim x As Integer = SourceDataSet09.Tables(0).Rows.Count - 1
        Dim br_chlln As Double = 0.0
        For i As Integer = 0 To x
            If fnt_sz > 65 Then
                Call WriteSummaryPageHeader2(objstreamwriter, pg_no)
                pg_no = pg_no + 1
                fnt_sz = 13
            End If
            If i < SourceDataSet09.Tables(0).Rows.Count - 1 Then
                If Not (SourceDataSet09.Tables(0).Rows(i)("delv_loc1") = SourceDataSet09.Tables(0).Rows(i + 1)("lr_no")) Then
                    ' Widths are 10, 10, 10, 10, 45, 15, 25, 30, an 11-wide two-decimal amount,
                    ' then 10 and 10, which adds up to 186 characters inside the 190-dash rules.
                    PrintLine(objstreamwriter, AppSettings.PadText(SourceDataSet09.Tables(0).Rows(i)("delv_loc1"), 10, False) & "" &
                        AppSettings.PadText(SourceDataSet09.Tables(0).Rows(i)(""), 10, False) & "" &
                        AppSettings.PadText(Strings.Left(SourceDataSet09.Tables(0).Rows(i)(""), 10), 10, False) & "" &
                        AppSettings.PadText(SourceDataSet09.Tables(0).Rows(i)(""), 10, False) & "" &
                        AppSettings.PadText(Strings.Left(SourceDataSet09.Tables(0).Rows(i)(""), 45), 45, False) & "" &
                        AppSettings.PadText(Strings.Left(SourceDataSet09.Tables(0).Rows(i)(""), 15), 15, False) & "" &
                        AppSettings.PadText(Strings.Left(SourceDataSet09.Tables(0).Rows(i)(""), 25), 25, False) & "" &
                        AppSettings.PadText(Strings.Left(SourceDataSet09.Tables(0).Rows(i)(""), 30), 30, False) & "" &
                        AppSettings.PadText(Format(Val(SourceDataSet09.Tables(0).Rows(i)("")), "########0.00"), 11, True) & "" &
                        AppSettings.PadText(Strings.Left(SourceDataSet09.Tables(0).Rows(i)(""), 10), 10, False) & "" &
                        AppSettings.PadText(SourceDataSet09.Tables(0).Rows(i)(""), 10, False))
                    fnt_sz = fnt_sz + 1
                    If fnt_sz > 65 Then
                        Call WriteSummaryPageHeader2(objstreamwriter, pg_no)
                        pg_no = pg_no + 1
                        fnt_sz = 13
                    End If
                    PrintLine(objstreamwriter, "")
                    fnt_sz = fnt_sz + 1
                    If fnt_sz > 65 Then
                        Call WriteSummaryPageHeader2(objstreamwriter, pg_no)
                        pg_no = pg_no + 1
                        fnt_sz = 13
                    End If
                    ' Only rows that pass the comparison add to br_chlln, and the last row is
                    ' always added in the Else branch.
                    br_chlln += Val(SourceDataSet09.Tables(0).Rows(i)(""))
                End If
            Else
                PrintLine(objstreamwriter, AppSettings.PadText(SourceDataSet09.Tables(0).Rows(i)("delv_loc1"), 10, False) & "" &
                    AppSettings.PadText(SourceDataSet09.Tables(0).Rows(i)(""), 10, False) & "" &
                    AppSettings.PadText(Strings.Left(SourceDataSet09.Tables(0).Rows(i)(""), 10), 10, False) & "" &
                    AppSettings.PadText(SourceDataSet09.Tables(0).Rows(i)(""), 10, False) & "" &
                    AppSettings.PadText(Strings.Left(SourceDataSet09.Tables(0).Rows(i)(""), 45), 45, False) & "" &
                    AppSettings.PadText(Strings.Left(SourceDataSet09.Tables(0).Rows(i)(""), 15), 15, False) & "" &
                    AppSettings.PadText(Strings.Left(SourceDataSet09.Tables(0).Rows(i)(""), 25), 25, False) & "" &
                    AppSettings.PadText(Strings.Left(SourceDataSet09.Tables(0).Rows(i)(""), 30), 30, False) & "" &
                    AppSettings.PadText(Format(Val(SourceDataSet09.Tables(0).Rows(i)("")), "########0.00"), 11, True) & "" &
                    AppSettings.PadText(Strings.Left(SourceDataSet09.Tables(0).Rows(i)(""), 10), 10, False) & "" &
                    AppSettings.PadText(SourceDataSet09.Tables(0).Rows(i)(""), 10, False))
                fnt_sz = fnt_sz + 1
                If fnt_sz > 65 Then
                    Call WriteSummaryPageHeader2(objstreamwriter, pg_no)
                    pg_no = pg_no + 1
                    fnt_sz = 13
                End If
                PrintLine(objstreamwriter, "")
                fnt_sz = fnt_sz + 1
                If fnt_sz > 65 Then
                    Call WriteSummaryPageHeader2(objstreamwriter, pg_no)
                    pg_no = pg_no + 1
                    fnt_sz = 13
                End If
                br_chlln += Val(SourceDataSet09.Tables(0).Rows(i)(""))
            End If
        Next
        PrintLine(objstreamwriter, StrDup(190, "-"))
        fnt_sz = fnt_sz + 1
        If fnt_sz > 65 Then
            Call WriteSummaryPageHeader2(objstreamwriter, pg_no)
            pg_no = pg_no + 1
            fnt_sz = 13
        End If
        ' Blank fields of 96, 11, 31 and 21 characters place the two-decimal total after 159
        ' padded characters.
        PrintLine(objstreamwriter, AppSettings.PadText("", 96, False) & "" &
            AppSettings.PadText("", 11, True) & "" &
            AppSettings.PadText("", 31, True) & "" &
            AppSettings.PadText("", 21, True) & "" &
            AppSettings.PadText(Format(br_chlln, "########0.00"), 11, True))
        fnt_sz = fnt_sz + 1
        If fnt_sz > 65 Then
            Call WriteSummaryPageHeader2(objstreamwriter, pg_no)
            pg_no = pg_no + 1
            fnt_sz = 13
        End If
        PrintLine(objstreamwriter, StrDup(190, "-"))
        fnt_sz = fnt_sz + 1
        If fnt_sz > 65 Then
            Call WriteSummaryPageHeader2(objstreamwriter, pg_no)
            pg_no = pg_no + 1
            fnt_sz = 13
        End If
        PrintLine(objstreamwriter, Chr(18))
        Finally
            FileClose(objstreamwriter)
        End Try
        If OpenModeCombo.SelectedIndex = 0 Then
            Shell("cmd /c start ""LIST"" /MAX NOTEPAD.EXE " & save_text, AppWinStyle.MaximizedFocus)
        End If
        If OpenModeCombo.SelectedIndex = 1 Then
            Shell("C:\Windows\System32\notepad.exe " & save_text & " /p ""LaserJet 1018""", AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' Writes the page headers for the summary file, with 190-dash rules. Page one and later pages
    ''' print different caption sets in the same column widths: the first names Transp.Name, From
    ''' Loc, To Loc and Articles, and later ones name Consignee, Articles and Freight. pg_no is
    ''' ByVal, so the printed page is always the caller's count plus one.
    ''' </summary>
    Public Sub WriteSummaryPageHeader2(ByVal objstreamwriter As Integer, ByVal pg_no As Integer)
        If pg_no = 0 Then
            pg_no = pg_no + 1
            PrintLine(objstreamwriter, Chr(18))
            PrintLine(objstreamwriter, Strings.Left(AppSettings.CompanyName, 80))
            PrintLine(objstreamwriter, AppSettings.CompanyAddress)
            PrintLine(objstreamwriter, "")
            PrintLine(objstreamwriter, Chr(15))
            PrintLine(objstreamwriter, AppSettings.PadText("From :" & FromDatePicker.Value & ", To :" & ToDatePicker.Value, 50, False) & AppSettings.PadText("Page No : " & pg_no, 80, True))
            PrintLine(objstreamwriter, StrDup(190, "-"))
            PrintLine(objstreamwriter, AppSettings.PadText("", 10, False) & "" &
                AppSettings.PadText("Transp.Name", 10, False) & "" &
                AppSettings.PadText("From Loc", 10, False) & "" &
                AppSettings.PadText("To Loc", 10, False) & "" &
                AppSettings.PadText("", 45, False) & "" &
                AppSettings.PadText("Articles", 15, False) & "" &
                AppSettings.PadText("", 25, False) & "" &
                AppSettings.PadText("", 30, False) & "" &
                AppSettings.PadText("", 11, True) & "" &
                AppSettings.PadText("", 10, False) & "" &
                AppSettings.PadText("", 10, False))
            PrintLine(objstreamwriter, StrDup(190, "-"))
            Exit Sub
        Else
            ' The form feed comes first, so each later header starts on a new sheet before the
            ' company block repeats.
            PrintLine(objstreamwriter, Chr(12))
            pg_no = pg_no + 1
            PrintLine(objstreamwriter, Chr(18))
            'header
            PrintLine(objstreamwriter, Strings.Left(AppSettings.CompanyName, 80))
            PrintLine(objstreamwriter, AppSettings.CompanyAddress)
            PrintLine(objstreamwriter, "")
            PrintLine(objstreamwriter, Chr(15))
            PrintLine(objstreamwriter, AppSettings.PadText("From :" & FromDatePicker.Value & ", To :" & ToDatePicker.Value, 50, False) & AppSettings.PadText("Page No : " & pg_no, 80, True))
            PrintLine(objstreamwriter, StrDup(190, "-"))
            PrintLine(objstreamwriter, AppSettings.PadText("", 10, False) & "" &
                AppSettings.PadText("", 10, False) & "" &
                AppSettings.PadText("", 10, False) & "" &
                AppSettings.PadText("", 10, False) & "" &
                AppSettings.PadText("Consignee", 45, False) & "" &
                AppSettings.PadText("Articles", 15, False) & "" &
                AppSettings.PadText("", 25, False) & "" &
                AppSettings.PadText("", 30, False) & "" &
                AppSettings.PadText("Freight", 11, True) & "" &
                AppSettings.PadText("", 10, False) & "" &
                AppSettings.PadText("", 10, False))
            PrintLine(objstreamwriter, StrDup(190, "-"))
        End If
    End Sub

    ''' <summary>
    ''' Loads the query result into a typed dataset and shows it in a Crystal report. user_rights
    ''' reaches the report only as a parameter value and is not used in the SQL.
    ''' </summary>
    Public Sub ShowCrystalReport(ByVal user_rights As String)
        Dim ds As DataSet = CreateDataSet()
        _commandText = "select [dbo].[udf_ddmmyyyy]" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "','+" & Format(ToDatePicker.Value, AppSettings.DateFormat) & "') as date"
        ' Single quotes in the category text are doubled before it is appended, so a quote typed
        ' in the combo box stays inside the SQL string literal instead of closing it. An empty
        ' combo adds nothing.
        If CategoryComboBox.Text <> "" Then
            _commandText = _commandText & "" & Replace(CategoryComboBox.Text, "'", "''") & ""
        End If
        ' The current row of _resultGrid picks one extra SQL fragment. With no current row,
        ' CurrentRow is Nothing and this line throws before any query runs.
        Select Case _resultGrid.CurrentRow.Cells("").Value
            Case ""
                _commandText = _commandText & ""
            Case ""
                _commandText = _commandText & ""
            Case ""
                _commandText = _commandText & ""
            Case ""
                _commandText = _commandText & ""
        End Select
        _queryExecutor.FillDataSet(_commandText, ds)
        ' Rows are copied by column position into the typed table dts_clctn, so the query's column
        ' order must match that table's, and a query with more columns than the table throws on
        ' the extra index. Rows.Add() with no values appends a default row that the inner loop
        ' fills, and indexing by tbl_loop works because the typed dataset starts empty.
        Dim cls_report As New TypedDataSet()
        Dim tbl_loop As Integer
        Dim x As Integer = ds.Tables(0).Rows.Count - 1
        For tbl_loop = 0 To x
            cls_report.Tables("dts_clctn").Rows.Add()
            Dim y As Integer = ds.Tables(0).Columns.Count - 1
            Dim col_loop As Integer
            For col_loop = 0 To y
                cls_report.Tables("dts_clctn").Rows(tbl_loop)(col_loop) = ds.Tables(0).Rows(tbl_loop)(col_loop)
            Next col_loop
        Next tbl_loop
        Dim visit_rep As ReportDocument = New ReportDocument()
        ' The path drops the last nine characters of the startup path. For a path ending in
        ' bin\Debug that removes exactly that segment, so dts_rms_3.rpt is read from the folder
        ' above bin.
        visit_rep.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\dts_rms_3.rpt")
        visit_rep.SetDataSource(cls_report)
        Dim paramValues As ParameterValues
        paramValues = New ParameterValues()
        ' One ParameterDiscreteValue is reused for every parameter. Each block sets its Value,
        ' clears that field's current values, adds the value and applies it before the next Value
        ' is assigned.
        Dim discreteVal As ParameterDiscreteValue = New ParameterDiscreteValue()
        discreteVal.Value = FromDatePicker.Value
        discreteVal.Value = AppSettings.CompanyName
        Dim paramField As ParameterFieldDefinition = visit_rep.DataDefinition.ParameterFields("")
        paramValues = paramField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteVal)
        paramField.ApplyCurrentValues(paramValues)
        discreteVal.Value = FromDatePicker.Value
        Dim fromField As ParameterFieldDefinition = visit_rep.DataDefinition.ParameterFields("")
        paramValues = fromField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteVal)
        fromField.ApplyCurrentValues(paramValues)
        discreteVal.Value = ToDatePicker.Value
        Dim toField As ParameterFieldDefinition = visit_rep.DataDefinition.ParameterFields("")
        paramValues = toField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteVal)
        toField.ApplyCurrentValues(paramValues)
        discreteVal.Value = CategoryComboBox.Text
        Dim categoryField As ParameterFieldDefinition = visit_rep.DataDefinition.ParameterFields("")
        paramValues = categoryField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteVal)
        categoryField.ApplyCurrentValues(paramValues)
        discreteVal.Value = user_rights
        Dim rightsField As ParameterFieldDefinition = visit_rep.DataDefinition.ParameterFields("")
        paramValues = rightsField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteVal)
        rightsField.ApplyCurrentValues(paramValues)
        ReleaseViewerReport()
        ' The ReportConfig default form instance hosts the viewer. Setting ReportSource,
        ' refreshing and showing the form displays this document, and Show returns at once without
        ' waiting for the user.
        My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = visit_rep
        My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub
End Class

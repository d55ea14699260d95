' Builds two vehicle-wise reports from this form. print_report turns the branch codes ticked in
' SummaryGrid into an OR filter in _accountKey and runs a grouped query through _queryExecutor. It
' then copies the rows into the "Calculation" table of a TypedDataSet and shows them through a
' Crystal Reports document in the ReportConfig form's viewer. WriteTextFile writes a fixed-width
' listing to Reports\Bil1.txt: WritoFile writes the page header, then one extra query runs per
' vehicle, nine running totals close the file, and the file goes to Notepad. Both methods share
' _commandText and the two date pickers, and WriteTextFile reads _accountKey and _customerKey as
' they stand, so a filter left by print_report carries into its queries.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class ReportForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The grid is read and _accountKey rebuilt before the report type is asked for, so the field
    ''' holds the new filter even when an invalid type makes the method exit early.
    ''' </summary>
    Public Sub print_report()
        ' Clearing first means a filter from an earlier call never survives when no rows are
        ' ticked.
        _accountKey = ""
        For j As Integer = 0 To SummaryGrid.Rows.Count - 1
            ' Column 11 is compared to True as a tick flag, and the branch code comes from column
            ' 4 of the same row.
            If (SummaryGrid.Item(11, j).Value = True) Then
                If _accountKey.Length = 0 Then
                    ' Appending "" turns a Nothing cell into an empty string, and doubling single
                    ' quotes keeps a code such as O'K inside its literal as 'O''K'.
                    _accountKey = "tbl_billty.Branch_code='" & Replace(SummaryGrid.Item(4, j).Value & "", "'", "''") & "'"
                Else
                    ' With B1 and B2 ticked, the filter becomes "tbl_billty.Branch_code='B1' OR
                    ' tbl_billty.Branch_code='B2'".
                    _accountKey = _accountKey & " OR tbl_billty.Branch_code='" & Replace(SummaryGrid.Item(4, j).Value & "", "'", "''") & "'"
                End If
            End If
        Next
        If _accountKey.Length > 0 Then
            ' The parentheses keep the OR chain together when it follows "AND" after the date
            ' range; otherwise the first branch test alone would bind to the dates.
            _accountKey = "(" + _accountKey + ")"
        End If

        Dim objset As DataSet = CreateDataSet()
        ' Val returns 0 for text that isn't numeric and for the empty string InputBox gives on
        ' Cancel, so both reach Case Else; Val("1.7") is 1.7 and CInt rounds it to 2.
        Dim reportType As Integer = CInt(Val(InputBox("Enter report type (1 or 2)", "Vehicle Report", "1")))
        Select Case reportType
            ' Type 1 filters on tbl_billty.Created_Date and type 2 on tbl_billty.Allotment_Date;
            ' the selected columns and joins are otherwise the same.
            Case 1
                If _accountKey = "" Then
                    ' Both picker dates are formatted with AppSettings.DateFormat and embedded as
                    ' quoted literals; BETWEEN includes both end dates, and rows are summed per
                    ' Vehical_code.
                    _commandText = "SELECT SUM(tbl_billty.No_of_bags) as 'no_bags', SUM(tbl_billty.Weight) as 'weight', SUM(tbl_billty.Total_rate) as 'premium', tbl_branch.Branch_code AS 'branch', tbl_vehical_detail.Vehical_number as 'veh_no'  FROM tbl_billty INNER JOIN tbl_branch ON tbl_billty.Branch_code = tbl_branch.Branch_code INNER JOIN tbl_vehical_detail ON tbl_billty.Vehical_code=tbl_vehical_detail.Vehical_code where tbl_billty.Created_Date between '" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "' and '" & Format(ToDatePicker.Value, AppSettings.DateFormat) & "' group by tbl_billty.Vehical_code "
                Else
                    ' With a branch filter, the bracketed clause is appended after the date range
                    ' with AND.
                    _commandText = "SELECT SUM(tbl_billty.No_of_bags) as 'no_bags', SUM(tbl_billty.Weight) as 'weight', SUM(tbl_billty.Total_rate) as 'premium', tbl_branch.Branch_code AS 'branch', tbl_vehical_detail.Vehical_number as 'veh_no'  FROM tbl_billty INNER JOIN tbl_branch ON tbl_billty.Branch_code = tbl_branch.Branch_code INNER JOIN tbl_vehical_detail ON tbl_billty.Vehical_code=tbl_vehical_detail.Vehical_code where tbl_billty.Created_Date between '" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "' and '" & Format(ToDatePicker.Value, AppSettings.DateFormat) & "' AND " & _accountKey
                End If
            Case 2
                If _accountKey = "" Then
                    _commandText = "SELECT SUM(tbl_billty.No_of_bags) as 'no_bags', SUM(tbl_billty.Weight) as 'weight', SUM(tbl_billty.Total_rate) as 'premium', tbl_branch.Branch_code AS 'branch', tbl_vehical_detail.Vehical_number as 'veh_no'  FROM tbl_billty INNER JOIN tbl_branch ON tbl_billty.Branch_code = tbl_branch.Branch_code INNER JOIN tbl_vehical_detail ON tbl_billty.Vehical_code=tbl_vehical_detail.Vehical_code where tbl_billty.Allotment_Date between '" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "' and '" & Format(ToDatePicker.Value, AppSettings.DateFormat) & "' group by tbl_billty.Vehical_code "
                Else
                    _commandText = "SELECT SUM(tbl_billty.No_of_bags) as 'no_bags', SUM(tbl_billty.Weight) as 'weight', SUM(tbl_billty.Total_rate) as 'premium', tbl_branch.Branch_code AS 'branch', tbl_vehical_detail.Vehical_number as 'veh_no'  FROM tbl_billty INNER JOIN tbl_branch ON tbl_billty.Branch_code = tbl_branch.Branch_code INNER JOIN tbl_vehical_detail ON tbl_billty.Vehical_code=tbl_vehical_detail.Vehical_code where tbl_billty.Allotment_Date between '" & Format(FromDatePicker.Value, AppSettings.DateFormat) & "' and '" & Format(ToDatePicker.Value, AppSettings.DateFormat) & "' AND " & _accountKey
                End If
            Case Else
                MsgBox("Please enter a valid report type.", MsgBoxStyle.Information)
                Exit Sub
        End Select
        ' Only the first table of objset is read below, so the query result must land in
        ' Tables(0).
        _queryExecutor.FillDataSet(_commandText, objset)
        ' A new TypedDataSet is assumed to hold an empty Calculation table, so the row added on
        ' each pass has index i.
        Dim objDatasetCalc As New TypedDataSet
        For i As Integer = 0 To objset.Tables(0).Rows.Count - 1
            ' Rows.Add() with no values appends a row with default column values, which the
            ' assignments below then fill in.
            objDatasetCalc.Tables("Calculation").Rows.Add()
            ' The source column names differ in spelling from the target names; col_07 is stored
            ' in the target's veh_no column rather than a numbered one.
            objDatasetCalc.Tables("Calculation").Rows(i)("Col01") = objset.Tables(0).Rows(i)("Col01")
            objDatasetCalc.Tables("Calculation").Rows(i)("Col02") = objset.Tables(0).Rows(i)("col_02")
            objDatasetCalc.Tables("Calculation").Rows(i)("Col03") = objset.Tables(0).Rows(i)("col_03")
            objDatasetCalc.Tables("Calculation").Rows(i)("Col04") = objset.Tables(0).Rows(i)("Col04")
            objDatasetCalc.Tables("Calculation").Rows(i)("Col05") = objset.Tables(0).Rows(i)("col_05")
            objDatasetCalc.Tables("Calculation").Rows(i)("Col06") = objset.Tables(0).Rows(i)("col_06")
            objDatasetCalc.Tables("Calculation").Rows(i)("veh_no") = objset.Tables(0).Rows(i)("col_07")
            objDatasetCalc.Tables("Calculation").Rows(i)("Col08") = objset.Tables(0).Rows(i)("col_08")
            objDatasetCalc.Tables("Calculation").Rows(i)("Col09") = objset.Tables(0).Rows(i)("col_09")
            objDatasetCalc.Tables("Calculation").Rows(i)("Col10") = objset.Tables(0).Rows(i)("col_10")
            objDatasetCalc.Tables("Calculation").Rows(i)("Col11") = objset.Tables(0).Rows(i)("col_11")
            objDatasetCalc.Tables("Calculation").Rows(i)("Col12") = objset.Tables(0).Rows(i)("col_12")
            objDatasetCalc.Tables("Calculation").Rows(i)("Col13") = objset.Tables(0).Rows(i)("Col13")
            objDatasetCalc.Tables("Calculation").Rows(i)("Col14") = objset.Tables(0).Rows(i)("col_14")
            objDatasetCalc.Tables("Calculation").Rows(i)("Col15") = objset.Tables(0).Rows(i)("col_15")
            objDatasetCalc.Tables("Calculation").Rows(i)("Col16") = objset.Tables(0).Rows(i)("Col16")
            objDatasetCalc.Tables("Calculation").Rows(i)("Col17") = objset.Tables(0).Rows(i)("col_17")
            objDatasetCalc.Tables("Calculation").Rows(i)("Col18") = objset.Tables(0).Rows(i)("Col18")
            objDatasetCalc.Tables("Calculation").Rows(i)("Col19") = objset.Tables(0).Rows(i)("col_19")
            objDatasetCalc.Tables("Calculation").Rows(i)("Col20") = objset.Tables(0).Rows(i)("col_20")
            objDatasetCalc.Tables("Calculation").Rows(i)("Col21") = objset.Tables(0).Rows(i)("col_21")
        Next
        Dim rptDocument As New ReportDocument

        ' Nine characters are cut from the end of StartupPath before "\Reports" is added, so a
        ' path ending in bin\Debug points to a Reports folder two levels up.
        rptDocument.Load(Strings.Left(Application.StartupPath, Application.StartupPath.Length - 9) & "\Reports\vehical_report.rpt")
        ' The report is bound to the filled Calculation data, not to objset.
        rptDocument.SetDataSource(objDatasetCalc)

        ' The report must define parameters named DateFrom and DateTo; each one's current values
        ' are cleared before the single picker date is added, so only that date is applied.
        Dim crParameterValues As New ParameterValues
        Dim crParameterDiscreteValue As New ParameterDiscreteValue
        crParameterDiscreteValue.Value = FromDatePicker.Value
        Dim crParameterFieldFrom As ParameterFieldDefinition = rptDocument.DataDefinition.ParameterFields.Item("DateFrom")
        crParameterValues = crParameterFieldFrom.CurrentValues
        crParameterValues.Clear()
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldFrom.ApplyCurrentValues(crParameterValues)
        ' The same discrete value object is set to the end date and reused for the DateTo
        ' parameter.
        crParameterDiscreteValue.Value = ToDatePicker.Value
        Dim crParameterFieldTo As ParameterFieldDefinition = rptDocument.DataDefinition.ParameterFields.Item("DateTo")
        crParameterValues = crParameterFieldTo.CurrentValues
        crParameterValues.Clear()
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldTo.ApplyCurrentValues(crParameterValues)

        ' Called before the new document is assigned, so the viewer's previous source is dealt
        ' with first.
        ReleaseViewerReport()
        My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = rptDocument
        My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
        ' Show opens the viewer form without blocking, so this method returns while the report is
        ' still on screen.
        My.Forms.ReportConfig.Show()

    End Sub

    ''' <summary>
    ''' Writes the whole listing inside Try/Finally, so the file is closed even when a query or
    ''' conversion throws; the Notepad step after it is then skipped because the exception continues
    ''' upward.
    ''' </summary>
    Public Sub WriteTextFile()
        'Write Text File
        Dim inte As Integer = 66
        ' inte is fixed at 66, so the header test below always passes, and Select_street starts at
        ' 0, so WritoFile takes its first-page branch.
        Dim Select_street As Integer = 0
        ' FreeFile gives an unused file number, which WritoFile and each PrintLine share as
        ' sFname.
        Dim sFname As Integer = FreeFile()
        ' This path is built straight from StartupPath, unlike the trimmed path print_report uses
        ' for the .rpt file.
        Dim filePath As String = Application.StartupPath & "\Reports\Bil1.txt"
        ' OpenMode.Output creates the file or empties an existing one, so each run starts a fresh
        ' listing.
        FileOpen(sFname, filePath, OpenMode.Output)
        Try
        If inte > 65 Then
            WritoFile(sFname, Select_street)
            Select_street = Select_street + 1
        End If
        ' Clearing first stops rows from an earlier call from stacking up under the new result.
        SourceDataSet04.Clear()
        ' This driving query has no date or branch filter and gives one row per Vehical_code.
        _commandText = "SELECT SUM(tbl_billty.No_of_bags) as 'no_bags', SUM(tbl_billty.Weight) as 'weight', SUM(tbl_billty.Total_rate) as 'premium', tbl_branch.Branch_code AS 'branch', tbl_vehical_detail.Vehical_number as 'veh_no'  FROM tbl_billty INNER JOIN tbl_branch ON tbl_billty.Branch_code = tbl_branch.Branch_code INNER JOIN tbl_vehical_detail ON tbl_billty.Vehical_code=tbl_vehical_detail.Vehical_code group by tbl_billty.Vehical_code "
        _queryExecutor.FillDataSet(_commandText, SourceDataSet04)
        ' With no rows, tot is -1, the loop is skipped, and only the header, the rules and a
        ' totals line of zeros are written.
        Dim tot = SourceDataSet04.Tables(0).Rows.Count - 1
        Dim total1 As Double = 0
        Dim total2 As Double = 0
        Dim interest_t As Double = 0
        Dim total3 As Double = 0
        Dim total4 As Double = 0
        Dim total5 As Double = 0
        Dim total6 As Double = 0
        Dim total7 As Double = 0
        Dim total8 As Double = 0
        Dim total9 As Double = 0
        For i As Integer = 0 To tot

            ' Cleared on each pass, so Rows(0) below always belongs to the current vehicle's
            ' query.
            SourceDataSet01.Clear()
            ' The command text is pieced together from this row's fields, the shared _accountKey
            ' and _customerKey, and the formatted picker dates, in exactly this order; the empty
            ' literals add nothing between them.
            _commandText = "" & SourceDataSet04.Tables(0).Rows(i)("field1") & "" & "" & _accountKey & "" &
                SourceDataSet04.Tables(0).Rows(i)("field1") & "" & "" & _accountKey & "" &
                SourceDataSet04.Tables(0).Rows(i)("field2") & "" & "" &
                SourceDataSet04.Tables(0).Rows(i)("field1") & "" & _customerKey & "" &
                Format(FromDatePicker.Value, AppSettings.DateFormat) & "" & "" &
                SourceDataSet04.Tables(0).Rows(i)("field2") & "" & _customerKey & "" &
                Format(FromDatePicker.Value, AppSettings.DateFormat) & "" & "" &
                SourceDataSet04.Tables(0).Rows(i)("field3") & "" &
                Format(FromDatePicker.Value, AppSettings.DateFormat) & "" &
                Format(ToDatePicker.Value, AppSettings.DateFormat) & "" & "" &
                SourceDataSet04.Tables(0).Rows(i)("field3") & "" &
                Format(FromDatePicker.Value, AppSettings.DateFormat) & "" &
                Format(ToDatePicker.Value, AppSettings.DateFormat) & "" & "" & _accountKey & "" &
                SourceDataSet04.Tables(0).Rows(i)("field4") & "" & "" & _accountKey & "" &
                SourceDataSet04.Tables(0).Rows(i)("field5") & "" & "" &
                SourceDataSet04.Tables(0).Rows(i)("field5") & "" &
                Format(FromDatePicker.Value, AppSettings.DateFormat) & "" &
                Format(FromDatePicker.Value, AppSettings.DateFormat) & "" & "" &
                SourceDataSet04.Tables(0).Rows(i)("field6") & "" &
                Format(FromDatePicker.Value, AppSettings.DateFormat) & "" &
                Format(ToDatePicker.Value, AppSettings.DateFormat) & ""
            _queryExecutor.FillDataSet(_commandText, SourceDataSet01)
            ' IIf evaluates both branches, so v02 is read even when v01 is DBNull; a null v01
            ' gives 0, and otherwise the v02 value is converted.
            Dim amount1 As Double = CDbl(IIf(IsDBNull(SourceDataSet01.Tables(0).Rows(0)("v01")), 0, SourceDataSet01.Tables(0).Rows(0)("v02")))
            total1 = total1 + amount1
            Dim amount2 As Double = CDbl(IIf(IsDBNull(SourceDataSet01.Tables(0).Rows(0)("v03")), 0, SourceDataSet01.Tables(0).Rows(0)("v04")))
            total2 = total2 + amount2
            ' CInt and CDbl throw on a DBNull field7 or no_bags, which ends the loop and closes
            ' the file through Finally.
            Dim interest As Double = CalculateInterest(CInt(SourceDataSet04.Tables(0).Rows(i)("field7")), CDbl(SourceDataSet04.Tables(0).Rows(i)("no_bags")))
            interest_t = interest_t + interest
            Dim amount3 As Double = CDbl(IIf(IsDBNull(SourceDataSet01.Tables(0).Rows(0)("v05")), 0, SourceDataSet01.Tables(0).Rows(0)("v06")))
            total3 = total3 + amount3
            ' The three null-guarded terms are added before CDbl converts the total, so values 10,
            ' DBNull and 5 give 15.
            Dim amount4 As Double = CDbl(IIf(IsDBNull(SourceDataSet01.Tables(0).Rows(0)("v07")), 0, SourceDataSet01.Tables(0).Rows(0)("v08")) +
                IIf(IsDBNull(SourceDataSet01.Tables(0).Rows(0)("v09")), 0, SourceDataSet01.Tables(0).Rows(0)("v10")) +
                IIf(IsDBNull(SourceDataSet01.Tables(0).Rows(0)("v11")), 0, SourceDataSet01.Tables(0).Rows(0)("v12")))
            total4 = total4 + amount4
            ' The signs run +v14 −v16 +v17 +v19 −v21 +v03, so 50, 20, 0, 5, 10, 3 give 28; each
            ' term still falls back to 0 when its tested column is DBNull.
            Dim amount5 As Double = CDbl(IIf(IsDBNull(SourceDataSet01.Tables(0).Rows(0)("v13")), 0, SourceDataSet01.Tables(0).Rows(0)("v14")) -
                IIf(IsDBNull(SourceDataSet01.Tables(0).Rows(0)("v15")), 0, SourceDataSet01.Tables(0).Rows(0)("v16")) +
                IIf(IsDBNull(SourceDataSet01.Tables(0).Rows(0)("v17")), 0, SourceDataSet01.Tables(0).Rows(0)("v17")) +
                IIf(IsDBNull(SourceDataSet01.Tables(0).Rows(0)("v18")), 0, SourceDataSet01.Tables(0).Rows(0)("v19")) -
                IIf(IsDBNull(SourceDataSet01.Tables(0).Rows(0)("v20")), 0, SourceDataSet01.Tables(0).Rows(0)("v21")) +
                IIf(IsDBNull(SourceDataSet01.Tables(0).Rows(0)("v22")), 0, SourceDataSet01.Tables(0).Rows(0)("v03")))
            total5 = total5 + amount5
            ' amount4 minus amount3 plus interest, so 100, 30 and 5 give 75.
            Dim amount6 As Double = amount4 - amount3 + interest
            total6 = total6 + amount6
            Dim amount7 As Double = CDbl(IIf(IsDBNull(SourceDataSet01.Tables(0).Rows(0)("v23")), 0, SourceDataSet01.Tables(0).Rows(0)("v13")) -
                IIf(IsDBNull(SourceDataSet01.Tables(0).Rows(0)("v24")), 0, SourceDataSet01.Tables(0).Rows(0)("v25")) +
                IIf(IsDBNull(SourceDataSet01.Tables(0).Rows(0)("v26")), 0, SourceDataSet01.Tables(0).Rows(0)("v26")) +
                IIf(IsDBNull(SourceDataSet01.Tables(0).Rows(0)("v27")), 0, SourceDataSet01.Tables(0).Rows(0)("v19")))
            total7 = total7 + amount7
            ' amount8 and amount9 are differences of values already worked out in this pass, so
            ' they add no query columns.
            Dim amount8 As Double = amount5 - amount6
            total8 = total8 + amount8
            Dim amount9 As Double = amount7 - amount4
            total9 = total9 + amount9

            ' Each vehicle line holds the 1-based serial padded to width 2, the vehicle number cut
            ' and padded to 36 characters, the bag count in width 5, then amount7, 1, 2, 5, 4, 3,
            ' interest, 6, 8 and 9 in the widths shown.
            PrintLine(sFname, Space(3) & AppSettings.Align(CStr(i + 1), 2, True) & " " &
                AppSettings.Align(Strings.Left(CStr(SourceDataSet04.Tables(0).Rows(i)("veh_no")), 36), 36, False) & "  " &
                AppSettings.Align(Format(CDbl(SourceDataSet04.Tables(0).Rows(i)("no_bags")), ""), 5, True) & " " &
                AppSettings.Align(Format(amount7, ""), 12, True) & " " &
                AppSettings.Align(Format(amount1, ""), 12, True) & " " &
                AppSettings.Align(Format(amount2, ""), 12, True) & " " &
                AppSettings.Align(Format(amount5, ""), 12, True) & " " &
                AppSettings.Align(Format(amount4, ""), 15, True) & " " &
                AppSettings.Align(Format(amount3, ""), 11, True) & " " &
                AppSettings.Align(Format(interest, ""), 11, True) & " " &
                AppSettings.Align(Format(amount6, ""), 11, True) & " " &
                AppSettings.Align(Format(amount8, ""), 15, True) & "  " &
                AppSettings.Align(Format(amount9, ""), 13, True))

            ' A blank line follows each vehicle line.
            PrintLine(sFname, "")
        Next
        PrintLine(sFname, Space(3) & "-----------------------------------------------------------------------------------------------------------------------------------------------------------------")
        ' Totals are printed in the same order as the detail columns, but with different gaps
        ' between fields, so changing a width here does not move the matching detail column.
        PrintLine(sFname, Space(3) & "-" & Space(12) & AppSettings.Align(Format(total7, ""), 13, True) & "         " &
            AppSettings.Align(Format(total1, ""), 12, True) & " " &
            AppSettings.Align(Format(total2, ""), 12, True) & " " &
            AppSettings.Align(Format(total5, ""), 12, True) & "  " &
            AppSettings.Align(Format(total4, ""), 15, True) & " " &
            AppSettings.Align(Format(total3, ""), 11, True) & "  " &
            AppSettings.Align(Format(interest_t, ""), 11, True) & "         " &
            AppSettings.Align(Format(total6, ""), 11, True) & " " &
            AppSettings.Align(Format(total8, ""), 15, True) & "         " &
            AppSettings.Align(Format(total9, ""), 13, True))
        PrintLine(sFname, Space(3) & "-----------------------------------------------------------------------------------------------------------------------------------------------------------------")

        Finally
            ' Runs on both success and failure, so the file number is always freed.
            FileClose(sFname)
        End Try
        'Print Text File
        If OpenModeCombo.SelectedIndex = 0 Then
            ' Index 0 runs Notepad with /P to print the file; index 1 below only opens it. Any
            ' other selection leaves the file written but not shown, and Shell returns without
            ' waiting for Notepad.
            Shell("NOTEPAD.EXE /P " & filePath, AppWinStyle.MaximizedFocus)
        End If
        If OpenModeCombo.SelectedIndex = 1 Then
            Shell("NOTEPAD.EXE " & filePath & "", AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' Select_street is passed ByVal, so the increment changes only the local copy used for the
    ''' page number: 0 prints "Page : 1" with no form feed, and a caller value of 2 writes Chr(12)
    ''' first and prints "Page : 3".
    ''' </summary>
    Public Sub WritoFile(ByVal sFname As Integer, ByVal Select_street As Integer)
        If Select_street = 0 Then
            Select_street = Select_street + 1
            PrintLine(sFname, Chr(18))
            ' A Nothing HoValue becomes an empty string, and the text is cut to 80 characters.
            PrintLine(sFname, Space(3) & Strings.Left(If(AppSettings.HoValue, ""), 80))
            PrintLine(sFname, Space(3) & "Vehical Wise CS Report " & ToDatePicker.Text & "               Page : " & CStr(Select_street) & "               Date : " & CStr(Today))
            PrintLine(sFname, Chr(15))
            PrintLine(sFname, Space(3) & "-----------------------------------------------------------------------------------------------------------------------------------------------------------------")
            PrintLine(sFname, Space(3) & "")
            PrintLine(sFname, Space(3) & "")
            PrintLine(sFname, Space(3) & "")
            PrintLine(sFname, Space(3) & "")
            ' The picker texts are joined with no separator, in this fixed order.
            PrintLine(sFname, Space(3) & "" & FromDatePicker.Text & "" & ToDatePicker.Text & "" & FromDatePicker.Text & "" & ToDatePicker.Text & "" & ToDatePicker.Text & "" & FromDatePicker.Text)
            PrintLine(sFname, Space(3) & "-----------------------------------------------------------------------------------------------------------------------------------------------------------------")
        Else
            ' Chr(12) is the ASCII form feed, written only on later pages to start a new sheet
            ' before the repeated header.
            PrintLine(sFname, Chr(12))
            Select_street = Select_street + 1
            PrintLine(sFname, Chr(18))
            PrintLine(sFname, Space(3) & Strings.Left(If(AppSettings.HoValue, ""), 80))
            PrintLine(sFname, Space(3) & "Vehical Wise CS Report " & ToDatePicker.Text & "               Page : " & CStr(Select_street) & "               Date : " & CStr(Today))
            PrintLine(sFname, Chr(15))
            PrintLine(sFname, Space(3) & "-----------------------------------------------------------------------------------------------------------------------------------------------------------------")
            PrintLine(sFname, Space(3) & "")
            PrintLine(sFname, Space(3) & "")
            PrintLine(sFname, Space(3) & "")
            PrintLine(sFname, Space(3) & "")
            PrintLine(sFname, Space(3) & "" & FromDatePicker.Text & "" & ToDatePicker.Text & "" & FromDatePicker.Text & "" & ToDatePicker.Text & "" & ToDatePicker.Text & "" & FromDatePicker.Text)
            PrintLine(sFname, Space(3) & "-----------------------------------------------------------------------------------------------------------------------------------------------------------------")
        End If
    End Sub
End Class

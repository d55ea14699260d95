' Builds tabulated totals reports for the date range chosen on the form, either as fixed-width
' text or as Crystal Reports documents shown on the ReportConfig form. The text writers format the
' from/to pickers with AppSettings.SqlDateFormat and store a filter in the _commandText member.
' They pass it to _queryExecutor, either through byob for a single Double per call or through
' FillDataSet for a whole result table. Depending on CategoryComboBox's text, a Branch condition
' is appended so results are limited to the named branch. WriteSummaryLines and WriteDetailLines
' write to a file number the caller has opened and must close, while ExportTextReport2 opens,
' writes, closes and then optionally launches its own file.
Partial Public Class ReportForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the summary block: a header, one row per fixed group key and a totals row. Each row
    ''' costs six byob calls, so the eight keys give 48 round trips. The method only writes to
    ''' fileNumber, so the caller owns opening and closing that file.
    ''' </summary>
    Public Sub WriteSummaryLines(ByVal fileNumber As Integer)
        PrintLine(fileNumber, "")
        PrintLine(fileNumber, "")
        PrintLine(fileNumber, "                          ")
        PrintLine(fileNumber, StrDup(118, ""))
        PrintLine(fileNumber, "          ")
        PrintLine(fileNumber, StrDup(118, ""))

        ' These keys feed both the Number filter and the first printed column. lastIndex is read
        ' from the array, so adding or removing an entry changes the row count with no other edit.
        ' For example, 8 entries give GetUpperBound(0) = 7, and the loop runs for x = 0 to 7.
        Dim groupNumbers() As String = {"    ", "   ", "  ", "  ", " ", "   ", "   ", " "}
        Dim lastIndex As Integer = groupNumbers.GetUpperBound(0)
        ' Six running totals, one per printed numeric column, all starting at zero.
        Dim total1 As Double = 0
        Dim total2 As Double = 0
        Dim total3 As Double = 0
        Dim total4 As Double = 0
        Dim total5 As Double = 0
        Dim total6 As Double = 0
        For x = 0 To lastIndex
            ' When the combo text equals this compared value, the filters are built without a
            ' Branch condition. The Else part adds that condition to each of the six filters.
            If CategoryComboBox.Text = " " Then
                ' Each step overwrites _commandText before calling byob, so the member holds only
                ' the last filter once the method returns. The result is added to its column total
                ' before the next step reuses the member.
                _commandText = " " & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & "/" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And Number='" & groupNumbers(x) & "'"
                Dim value1 As Double = _queryExecutor.byob(_commandText)
                total1 += value1

                _commandText = " " & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & "/" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And Number='" & groupNumbers(x) & "'"
                Dim value2 As Double = _queryExecutor.byob(_commandText)
                total2 += value2

                _commandText = " Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & " And Year=" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And Number='" & groupNumbers(x) & "'"
                Dim value3 As Double = _queryExecutor.byob(_commandText)
                total3 += value3

                _commandText = "Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & " And Year=" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And Number='" & groupNumbers(x) & "'"
                Dim value4 As Double = _queryExecutor.byob(_commandText)
                total4 += value4

                _commandText = " Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & "/" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And Number='" & groupNumbers(x) & "'"
                Dim value5 As Double = _queryExecutor.byob(_commandText)
                total5 += value5

                _commandText = "Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & " And Year=" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And Number='" & groupNumbers(x) & "'"
                Dim value6 As Double = _queryExecutor.byob(_commandText)
                total6 += value6

                ' The columns are padded to widths 20, 18, 15, 14, 15, 17 and 17. The key column
                ' passes False to PadText and the numeric ones pass True. The totals row uses the
                ' same width sequence, so each total sits under its column, and the blank line
                ' after each row double-spaces the block.
                PrintLine(fileNumber, AppSettings.PadText(groupNumbers(x), 20, False) & AppSettings.PadText(Format(value1, ""), 18, True) & AppSettings.PadText(Format(value2, ""), 15, True) & AppSettings.PadText(Format(value3, ""), 14, True) & AppSettings.PadText(Format(value4, ""), 15, True) & AppSettings.PadText(Format(value5, ""), 17, True) & AppSettings.PadText(Format(value6, ""), 17, True))
                PrintLine(fileNumber, "")
            Else
                ' This part uses the same six-column layout, but every filter ends with a Branch
                ' condition. Doubling single quotes keeps the branch name inside its quoted
                ' literal; for example, North's becomes North''s.
                _commandText = " Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & " And Year=" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And Number='" & groupNumbers(x) & "' And Branch='" & CategoryComboBox.Text.Replace("'", "''") & "'"
                Dim value1 As Double = _queryExecutor.byob(_commandText)
                total1 += value1

                _commandText = " " & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & "/" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And Number='" & groupNumbers(x) & "' And Branch='" & CategoryComboBox.Text.Replace("'", "''") & "'"
                Dim value2 As Double = _queryExecutor.byob(_commandText)
                total2 += value2

                _commandText = " Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & "/" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And Number='" & groupNumbers(x) & "' And Branch='" & CategoryComboBox.Text.Replace("'", "''") & "'"
                Dim value3 As Double = _queryExecutor.byob(_commandText)
                total3 += value3

                _commandText = " Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & "/" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And Number='" & groupNumbers(x) & "' And Branch='" & CategoryComboBox.Text.Replace("'", "''") & "'"
                Dim value4 As Double = _queryExecutor.byob(_commandText)
                total4 += value4

                _commandText = " Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & "/" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And Number='" & groupNumbers(x) & "' And Branch='" & CategoryComboBox.Text.Replace("'", "''") & "'"
                Dim value5 As Double = _queryExecutor.byob(_commandText)
                total5 += value5

                _commandText = "Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & " And Year=" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And Number='" & groupNumbers(x) & "' And Branch='" & CategoryComboBox.Text.Replace("'", "''") & "'"
                Dim value6 As Double = _queryExecutor.byob(_commandText)
                total6 += value6

                PrintLine(fileNumber, AppSettings.PadText(groupNumbers(x), 20, False) & AppSettings.PadText(Format(value1, ""), 18, True) & AppSettings.PadText(Format(value2, ""), 15, True) & AppSettings.PadText(Format(value3, ""), 14, True) & AppSettings.PadText(Format(value4, ""), 15, True) & AppSettings.PadText(Format(value5, ""), 17, True) & AppSettings.PadText(Format(value6, ""), 17, True))
                PrintLine(fileNumber, "")
            End If
        Next

        ' The totals row pads an empty label to 20 characters, so the six sums start at the same
        ' offsets as the values in each group row.
        PrintLine(fileNumber, StrDup(118, ""))
        PrintLine(fileNumber, AppSettings.PadText("", 20, False) & AppSettings.PadText(Format(total1, ""), 18, True) & AppSettings.PadText(Format(total2, ""), 15, True) & AppSettings.PadText(Format(total3, ""), 14, True) & AppSettings.PadText(Format(total4, ""), 15, True) & AppSettings.PadText(Format(total5, ""), 17, True) & AppSettings.PadText(Format(total6, ""), 17, True))
        PrintLine(fileNumber, StrDup(118, ""))
    End Sub

    ''' <summary>
    ''' Writes the detail block, whose rows come from the database instead of a fixed array. One
    ''' FillDataSet call returns the row list, and the row's cells supply the NumberOfField keys for
    ''' six byob calls per row. The row's first cell is printed as its label.
    ''' </summary>
    Public Sub WriteDetailLines(ByVal fileNumber As Integer)
        PrintLine(fileNumber, "")
        PrintLine(fileNumber, "")
        PrintLine(fileNumber, "                 ")
        PrintLine(fileNumber, StrDup(118, ""))
        PrintLine(fileNumber, "     ")
        PrintLine(fileNumber, StrDup(118, ""))
        ' CreateDataSet supplies the DataSet, and Clear empties it before the fill so no earlier
        ' rows are counted.
        Dim dts As DataSet = CreateDataSet()
        dts.Clear()
        _commandText = " "
        _queryExecutor.FillDataSet(_commandText, dts)
        ' Rows.Count - 1 gives -1 for an empty result, so the loop body never runs. Only the
        ' header and a totals row of zeros are written.
        Dim lastIndex As Integer = dts.Tables(0).Rows.Count - 1
        Dim total1 As Double = 0
        Dim total2 As Double = 0
        Dim total3 As Double = 0
        Dim total4 As Double = 0
        Dim total5 As Double = 0
        Dim total6 As Double = 0
        For x = 0 To lastIndex
            If CategoryComboBox.Text = " " Then

                'in

                _commandText = " Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & "/" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And NumberOfField='" & dts.Tables(0).Rows(x).Item(0) & "'"
                Dim value1 As Double = _queryExecutor.byob(_commandText)
                total1 += value1

                '  out 
                _commandText = " Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & "/" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And NumberOfField='" & dts.Tables(0).Rows(x).Item(1) & "'"
                Dim value2 As Double = _queryExecutor.byob(_commandText)
                total2 += value2
                ' in aerport
                _commandText = " Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & " And Year=" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And NumberOfField='" & dts.Tables(0).Rows(x).Item(2) & "'"
                Dim value3 As Double = _queryExecutor.byob(_commandText)
                total3 += value3
                ' out  aerport
                _commandText = " Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & " And Year=" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And NumberOfField='" & dts.Tables(0).Rows(x).Item(3) & "'"
                Dim value4 As Double = _queryExecutor.byob(_commandText)
                total4 += value4


                ' in 1
                _commandText = " Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & " And Year=" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And NumberOfField='" & dts.Tables(0).Rows(x).Item(2) & "'"
                Dim value5 As Double = _queryExecutor.byob(_commandText)
                total5 += value5
                ' out 1
                _commandText = " Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & " And Year=" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And NumberOfField='" & dts.Tables(0).Rows(x).Item(1) & "'"
                Dim value6 As Double = _queryExecutor.byob(_commandText)
                total6 += value6

                ' The label column passes the raw cell object to PadText, while the six values are
                ' formatted first. The widths match WriteSummaryLines, so both blocks share one
                ' layout.
                PrintLine(fileNumber, AppSettings.PadText(dts.Tables(0).Rows(x).Item(0), 20, False) & AppSettings.PadText(Format(value1, ""), 18, True) & AppSettings.PadText(Format(value2, ""), 15, True) & AppSettings.PadText(Format(value3, ""), 14, True) & AppSettings.PadText(Format(value4, ""), 15, True) & AppSettings.PadText(Format(value5, ""), 17, True) & AppSettings.PadText(Format(value6, ""), 17, True))
                PrintLine(fileNumber, "")

            Else

                ' in
                _commandText = " Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & "/" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And NumberOfField='" & dts.Tables(0).Rows(x).Item(0) & "' And Branch='" & CategoryComboBox.Text.Replace("'", "''") & "'"
                Dim value1 As Double = _queryExecutor.byob(_commandText)
                total1 += value1

                ' out 
                _commandText = " Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & " And Year=" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And NumberOfField='" & dts.Tables(0).Rows(x).Item(1) & "' And Branch='" & CategoryComboBox.Text.Replace("'", "''") & "'"
                Dim value2 As Double = _queryExecutor.byob(_commandText)
                total2 += value2

                ' in aerport
                _commandText = " Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & " And Year=" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And NumberOfField='" & dts.Tables(0).Rows(x).Item(0) & "' And Branch='" & CategoryComboBox.Text.Replace("'", "''") & "'"
                Dim value3 As Double = _queryExecutor.byob(_commandText)
                total3 += value3
                ' out  aerport
                _commandText = "Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & " And Year=" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And NumberOfField='" & dts.Tables(0).Rows(x).Item(0) & "' And Branch='" & CategoryComboBox.Text.Replace("'", "''") & "'"
                Dim value4 As Double = _queryExecutor.byob(_commandText)
                total4 += value4


                ' in 1
                _commandText = " Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & "/" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And NumberOfField='" & dts.Tables(0).Rows(x).Item(0) & "' And Branch='" & CategoryComboBox.Text.Replace("'", "''") & "'"
                Dim value5 As Double = _queryExecutor.byob(_commandText)
                total5 += value5
                ' out 1
                _commandText = " Month=" & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & " And Year=" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & " And NumberOfField='" & dts.Tables(0).Rows(x).Item(0) & "' And Branch='" & CategoryComboBox.Text.Replace("'", "''") & "'"
                Dim value6 As Double = _queryExecutor.byob(_commandText)
                total6 += value6

                PrintLine(fileNumber, AppSettings.PadText(dts.Tables(0).Rows(x).Item(0), 20, False) & AppSettings.PadText(Format(value1, ""), 18, True) & AppSettings.PadText(Format(value2, ""), 15, True) & AppSettings.PadText(Format(value3, ""), 14, True) & AppSettings.PadText(Format(value4, ""), 15, True) & AppSettings.PadText(Format(value5, ""), 17, True) & AppSettings.PadText(Format(value6, ""), 17, True))
                PrintLine(fileNumber, "")
            End If
        Next

        PrintLine(fileNumber, StrDup(118, ""))
        ' Totals row, with its label padded to 20 characters like the row labels above.
        PrintLine(fileNumber, AppSettings.PadText("   ", 20, False) & AppSettings.PadText(Format(total1, ""), 18, True) & AppSettings.PadText(Format(total2, ""), 15, True) & AppSettings.PadText(Format(total3, ""), 14, True) & AppSettings.PadText(Format(total4, ""), 15, True) & AppSettings.PadText(Format(total5, ""), 17, True) & AppSettings.PadText(Format(total6, ""), 17, True))
        PrintLine(fileNumber, StrDup(118, ""))

    End Sub

    ''' <summary>
    ''' Fetches rows for the date range, and for the branch when the combo text differs from the
    ''' compared value. It copies them into the typed dataset the report is designed against, loads
    ''' the report file and fills three parameters. Finally it hands the document to the viewer on
    ''' ReportConfig.
    ''' </summary>
    Public Sub ShowPrimaryReport()
        Dim dts As DataSet = CreateDataSet()
        ' The filter ends with a closing quote, so the Branch condition below is appended after
        ' it, starting with " And".
        _commandText = "  " & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & "/" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & "'"
        If CategoryComboBox.Text <> "   " Then
            _commandText = _commandText & " And Branch='" & CategoryComboBox.Text.Replace("'", "''") & "'"
        End If

        _queryExecutor.FillDataSet(_commandText, dts)
        Dim reportData As New TypedDataSet
        Dim lastIndex As Integer = dts.Tables(0).Rows.Count - 1
        For x = 0 To lastIndex
            ' Rows are appended one at a time and then addressed by x. This works because table F
            ' starts empty, so the row added in iteration x sits at index x; after the third Add,
            ' Rows(2) is the row just added.
            reportData.Tables("F").Rows.Add()
            ' Cells are copied by position, so table F needs at least as many columns as the query
            ' returns, in the same order.
            For col = 0 To dts.Tables(0).Columns.Count - 1
                reportData.Tables("F").Rows(x).Item(col) = dts.Tables(0).Rows(x).Item(col)
            Next
        Next

        Dim rp1 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' The report path comes from the startup folder with its last 9 characters cut off. For
        ' example, a 30-character startup path keeps its first 21 characters. A startup path
        ' shorter than 9 characters makes Strings.Left throw, because the length becomes negative.
        rp1.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "")
        ' The report is bound to the copied typed dataset, not to dts, so it sees table F's column
        ' names.
        rp1.SetDataSource(reportData)
        Dim parameterValues As CrystalDecisions.Shared.ParameterValues
        parameterValues = New CrystalDecisions.Shared.ParameterValues
        ' One discrete value object is reused for all three parameters. Each block sets Value,
        ' takes the field's CurrentValues, clears them, adds the value and applies them, and that
        ' order of steps is kept in every block.
        Dim TmpdiscreteValue As CrystalDecisions.Shared.ParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        TmpdiscreteValue.Value = AppSettings.ReportCompName
        Dim ParamField As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = rp1.DataDefinition.ParameterFields(" ")
        parameterValues = ParamField.CurrentValues
        parameterValues.Clear()
        parameterValues.Add(TmpdiscreteValue)
        ParamField.ApplyCurrentValues(parameterValues)

        ' This parameter receives the picker's DateTime value, not the SqlDateFormat text used in
        ' the query.
        TmpdiscreteValue.Value = FromDatePicker.Value
        Dim ParamField1 As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = rp1.DataDefinition.ParameterFields(" ")
        parameterValues = ParamField1.CurrentValues
        parameterValues.Clear()
        parameterValues.Add(TmpdiscreteValue)
        ParamField1.ApplyCurrentValues(parameterValues)

        TmpdiscreteValue.Value = ToDatePicker.Value
        Dim ParamField2 As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = rp1.DataDefinition.ParameterFields(" ")
        parameterValues = ParamField2.CurrentValues
        parameterValues.Clear()
        parameterValues.Add(TmpdiscreteValue)
        ParamField2.ApplyCurrentValues(parameterValues)

        ' ReleaseViewerReport runs before rp1 is assigned as the viewer's source. Refresh redraws
        ' the viewer with the new parameters, and Show displays the default ReportConfig instance.
        ReleaseViewerReport()
        My.Forms.ReportConfig.CrystalViewer.ReportSource = rp1
        My.Forms.ReportConfig.CrystalViewer.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' Follows the same flow as ShowPrimaryReport, but the filter never gets a Branch condition, so
    ''' CategoryComboBox has no effect on this report.
    ''' </summary>
    Public Sub ShowSecondaryReport()
        Dim dts As DataSet = CreateDataSet()
        _commandText = " " & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & "/" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & "'"
        _queryExecutor.FillDataSet(_commandText, dts)
        Dim reportData As New TypedDataSet
        Dim lastIndex As Integer = dts.Tables(0).Rows.Count - 1
        For x = 0 To lastIndex
            reportData.Tables("F").Rows.Add()
            For col = 0 To dts.Tables(0).Columns.Count - 1
                reportData.Tables("F").Rows(x).Item(col) = dts.Tables(0).Rows(x).Item(col)
            Next
        Next

        Dim rp1 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        rp1.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "")
        rp1.SetDataSource(reportData)
        Dim parameterValues As CrystalDecisions.Shared.ParameterValues
        parameterValues = New CrystalDecisions.Shared.ParameterValues
        Dim TmpdiscreteValue As CrystalDecisions.Shared.ParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        TmpdiscreteValue.Value = FromDatePicker.Value
        TmpdiscreteValue.Value = AppSettings.ReportCompName
        ' Unlike ShowPrimaryReport, this method looks up parameter names of different lengths for
        ' the second and third parameters, so each name must exist in the loaded report.
        Dim ParamField As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = rp1.DataDefinition.ParameterFields(" ")
        parameterValues = ParamField.CurrentValues
        parameterValues.Clear()
        parameterValues.Add(TmpdiscreteValue)
        ParamField.ApplyCurrentValues(parameterValues)

        TmpdiscreteValue.Value = FromDatePicker.Value
        Dim ParamField1 As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = rp1.DataDefinition.ParameterFields("  ")
        parameterValues = ParamField1.CurrentValues
        parameterValues.Clear()
        parameterValues.Add(TmpdiscreteValue)
        ParamField1.ApplyCurrentValues(parameterValues)

        TmpdiscreteValue.Value = ToDatePicker.Value
        Dim ParamField2 As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition = rp1.DataDefinition.ParameterFields("  ")
        parameterValues = ParamField2.CurrentValues
        parameterValues.Clear()
        parameterValues.Add(TmpdiscreteValue)
        ParamField2.ApplyCurrentValues(parameterValues)

        ReleaseViewerReport()
        My.Forms.ReportConfig.CrystalViewer.ReportSource = rp1
        My.Forms.ReportConfig.CrystalViewer.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' Writes a text report with two label columns and eight numeric columns to a file under the
    ''' startup folder. It then opens or passes on that file according to OpenModeCombo.
    ''' </summary>
    Public Sub ExportTextReport2()
        ' FreeFile returns a file number not currently in use, so this export doesn't collide with
        ' a file the caller may already have open.
        Dim fileNumber As Integer = FreeFile()
        Dim filePath As String = Application.StartupPath & ""
        ' OpenMode.Output creates the file or truncates an existing one, so each run starts from
        ' an empty file.
        FileOpen(fileNumber, filePath, OpenMode.Output)
        ' The Finally block closes the file number even when the query, formatting or CDbl throws,
        ' which frees the number for later FreeFile calls.
        Try
        PrintLine(fileNumber, AppSettings.ReportCompName & "")
        PrintLine(fileNumber, "")
        ' The header shows the pickers' display Text, while the query below uses their Values
        ' formatted with SqlDateFormat.
        PrintLine(fileNumber, "                          " & FromDatePicker.Text & "/" & ToDatePicker.Text)
        PrintLine(fileNumber, "")
        PrintLine(fileNumber, "  ")
        PrintLine(fileNumber, "  ")
        PrintLine(fileNumber, "     ")
        ' SourceDataSet01 is a form-level dataset. Clearing it first stops rows from an earlier
        ' export from being printed and summed again.
        SourceDataSet01.Clear()
        _commandText = " " & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & "/" & Format(ToDatePicker.Value, AppSettings.SqlDateFormat) & ""
        _queryExecutor.FillDataSet(_commandText, SourceDataSet01)


        Dim lastIndex As Integer = SourceDataSet01.Tables(0).Rows.Count - 1
        Dim total1 As Double = 0
        Dim total2 As Double = 0
        Dim total3 As Double = 0
        Dim total4 As Double = 0
        Dim total5 As Double = 0
        Dim total6 As Double = 0
        Dim total7 As Double = 0
        Dim total8 As Double = 0
        For x = 0 To lastIndex
            ' Cells 0 and 1 are printed as labels at widths 12 and 17. The numeric cells are every
            ' third column from 4 to 25 (4, 7, 10, 13, 16, 19, 22 and 25), eight in all, so the
            ' query must return at least 26 columns. Each numeric cell is padded to 13 characters.
            PrintLine(fileNumber, AppSettings.PadText(SourceDataSet01.Tables(0).Rows(x).Item(0), 12, False) & " " & AppSettings.PadText(SourceDataSet01.Tables(0).Rows(x).Item(1), 17, False) & " " & AppSettings.PadText(Format(SourceDataSet01.Tables(0).Rows(x).Item(4), ""), 13, True) & "    " & AppSettings.PadText(Format(SourceDataSet01.Tables(0).Rows(x).Item(7), ""), 13, True) & "   " & AppSettings.PadText(Format(SourceDataSet01.Tables(0).Rows(x).Item(10), ""), 13, True) & "    " & AppSettings.PadText(Format(SourceDataSet01.Tables(0).Rows(x).Item(13), ""), 13, True) & "    " & AppSettings.PadText(Format(SourceDataSet01.Tables(0).Rows(x).Item(16), ""), 13, True) & " " & AppSettings.PadText(Format(SourceDataSet01.Tables(0).Rows(x).Item(19), ""), 13, True) & "   " & AppSettings.PadText(Format(SourceDataSet01.Tables(0).Rows(x).Item(22), ""), 13, True) & " " & AppSettings.PadText(Format(SourceDataSet01.Tables(0).Rows(x).Item(25), ""), 13, True))
            PrintLine(fileNumber, "")
            ' Each cell's formatted text is converted back with CDbl and added to its total, so
            ' the format must produce text CDbl can parse. Text it can't parse throws
            ' InvalidCastException before the row's totals are complete.
            total1 = total1 + CDbl(Format(SourceDataSet01.Tables(0).Rows(x).Item(4), ""))
            total2 = total2 + CDbl(Format(SourceDataSet01.Tables(0).Rows(x).Item(7), ""))
            total3 = total3 + CDbl(Format(SourceDataSet01.Tables(0).Rows(x).Item(10), ""))
            total4 = total4 + CDbl(Format(SourceDataSet01.Tables(0).Rows(x).Item(13), ""))
            total5 = total5 + CDbl(Format(SourceDataSet01.Tables(0).Rows(x).Item(16), ""))
            total6 = total6 + CDbl(Format(SourceDataSet01.Tables(0).Rows(x).Item(19), ""))
            total7 = total7 + CDbl(Format(SourceDataSet01.Tables(0).Rows(x).Item(22), ""))
            total8 = total8 + CDbl(Format(SourceDataSet01.Tables(0).Rows(x).Item(25), ""))
        Next
        PrintLine(fileNumber, "")
        ' The totals row begins with blank label columns of widths 12 and 17, then prints the
        ' eight sums at the same width of 13 as the data cells.
        PrintLine(fileNumber, AppSettings.PadText("", 12, False) & "    " & AppSettings.PadText("", 17, False) & " " & AppSettings.PadText(Format(total1, ""), 13, True) & "    " & AppSettings.PadText(Format(total2, ""), 13, True) & "    " & AppSettings.PadText(Format(total3, ""), 13, True) & "    " & AppSettings.PadText(Format(total4, ""), 13, True) & "    " & AppSettings.PadText(Format(total5, ""), 13, True) & "    " & AppSettings.PadText(Format(total6, ""), 13, True) & "    " & AppSettings.PadText(Format(total7, ""), 13, True) & "    " & AppSettings.PadText(Format(total8, ""), 13, True))
        Finally
            FileClose(fileNumber)
        End Try
        ' The file is launched only after the Finally block, so it is closed and flushed before
        ' another program reads it. Index 0 opens it maximized, and index 1 passes it with -p. Any
        ' other index leaves the file on disk untouched.
        If OpenModeCombo.SelectedIndex = 0 Then
            Shell(" " & filePath, AppWinStyle.MaximizedFocus)
        End If
        If OpenModeCombo.SelectedIndex = 1 Then
            Shell("   " & filePath & " -p", AppWinStyle.NormalFocus)
        End If
    End Sub

End Class

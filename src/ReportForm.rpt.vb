Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class ReportForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exports the SummaryGrid rows whose marker cell equals True to one text file, then may open
    ''' that file with an external command. A first pass only counts the marked rows. A second pass
    ''' writes them, using one of two output routines per row. The file is opened before the Try and
    ''' closed in its Finally. The launch after End Try runs only when the loop finishes without an
    ''' exception.
    ''' </summary>
    Public Sub ExportCheckedRowsToFile()
        ' The count only gates the export: zero stops the method, and any other value just lets it
        ' go on.
        Dim selectedCount As Integer = 0
        For i = 0 To GetRowCount(GetGridRows(SummaryGrid)) - 1
            If ConditionalEquals(GetCellValue(GetCell(GetRowCells(GetGridRow(GetGridRows(SummaryGrid), i)), us(Of String)(215681166UI))), True, False) Then : selectedCount = selectedCount + 1 : End If
        Next
        ' Returning here, before NextFileNumber and OpenFile, means an empty selection neither
        ' creates nor truncates the output file. Focus moves to AccountComboBox so the user can
        ' pick again.
        If selectedCount = 0 Then : ShowMessage(ur(Of String)(3056976960UI), MsgBoxStyle.Information, Nothing) : FocusControl(AccountComboBox) : Return : End If
        ' The file number from NextFileNumber is the handle that OpenFile, both writers and
        ' CloseFiles must share. It is used only within this call.
        Dim fileNumber As Integer = NextFileNumber()
        ' The path is the startup folder joined with one fixed name, so every export writes to the
        ' same file.
        Dim filePath As String = JoinText(GetStartupPath(), uq(Of String)(1925482723UI))
        ' OpenMode.Output starts the file from empty, so each export replaces the previous one
        ' rather than adding to it.
        OpenFile(fileNumber, filePath, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
        ' The Try begins only after the open succeeds, so the Finally never closes a number that
        ' was never opened. An exception from a row conversion or a writer still releases the
        ' file, but it skips the launch step below.
        Try
        ' The second pass rereads the grid and repeats the marker test from the counting loop, so
        ' the rows must not change between the two passes.
        For i = 0 To GetRowCount(GetGridRows(SummaryGrid)) - 1
            If ConditionalEquals(GetCellValue(GetCell(GetRowCells(GetGridRow(GetGridRows(SummaryGrid), i)), us(Of String)(215681166UI))), True, False) Then
                ' A row takes the PrintStatement branch only when both tests hold: one cell equals
                ' True, and another cell equals a fixed text. AndValues combines the two results
                ' and ToBool turns them into the If condition. Any other marked row, including one
                ' with a blank cell in either column, takes the Else branch.
                If ToBool(AndValues(CompareEquals(GetCellValue(GetCell(GetRowCells(GetGridRow(GetGridRows(SummaryGrid), i)), uq(Of String)(1673026774UI))), True, False), CompareEquals(GetCellValue(GetCell(GetRowCells(GetGridRow(GetGridRows(SummaryGrid), i)), up(Of String)(3833860189UI))), us(Of String)(1224424230UI), False))) Then
                    ' BuildJournalEntries receives an integer from this row. HistoryGrid is tested
                    ' right after it, so whether the row writes anything depends on the state that
                    ' call leaves behind.
                    BuildJournalEntries(ToInt(GetCellValue(GetCell(GetRowCells(GetGridRow(GetGridRows(SummaryGrid), i)), us(Of String)(3898869415UI)))))
                    ' A marked row whose HistoryGrid is empty at this point adds nothing to the
                    ' file. It still counted toward the check at the top.
                    If GetRowCount(GetGridRows(HistoryGrid)) > 0 Then
                        ' PrintStatement receives the open file number plus three values taken
                        ' from the same grid row: an integer, a text and a double. The three
                        ' values come from three different columns.
                        PrintStatement(fileNumber, ToInt(GetCellValue(GetCell(GetRowCells(GetGridRow(GetGridRows(SummaryGrid), i)), ur(Of String)(1208103315UI)))) _
                           , ToText(GetCellValue(GetCell(GetRowCells(GetGridRow(GetGridRows(SummaryGrid), i)), up(Of String)(4099882569UI)))) _
                           , ToDouble(GetCellValue(GetCell(GetRowCells(GetGridRow(GetGridRows(SummaryGrid), i)), up(Of String)(1308016895UI)))))
                    End If
                Else
                    ' This branch reads its integer from a different column than the
                    ' PrintStatement branch does. It reads that same column again for
                    ' WriteReportDetails below.
                    BuildJournalEntries(ToInt(GetCellValue(GetCell(GetRowCells(GetGridRow(GetGridRows(SummaryGrid), i)), uq(Of String)(253142887UI)))))
                    If GetRowCount(GetGridRows(HistoryGrid)) > 0 Then
                        ' WriteReportDetails receives the file number, the same integer passed to
                        ' BuildJournalEntries, and one text cell. It receives no numeric amount.
                        WriteReportDetails(fileNumber, ToInt(GetCellValue(GetCell(GetRowCells(GetGridRow(GetGridRows(SummaryGrid), i)), uq(Of String)(253142887UI)))) _
                            , ToText(GetCellValue(GetCell(GetRowCells(GetGridRow(GetGridRows(SummaryGrid), i)), ur(Of String)(998457876UI)))))
                    End If
                End If
            End If
        Next
        Finally
            ' Only the number opened above is passed, so any other open file numbers are left
            ' alone.
            CloseFiles(New Integer() {fileNumber})
        End Try
        ' Index 0 joins a fixed command text directly in front of the file path and starts it
        ' maximized with focus. The False argument means this method does not wait for the
        ' launched program.
        If GetSelectedIndex(OpenModeCombo) = 0 Then : RunShell(JoinText(up(Of String)(2026126971UI), filePath), AppWinStyle.MaximizedFocus, False, -1) : End If
        ' Index 1 puts the path between two fixed texts and uses a normal window. Any other index,
        ' including -1 when nothing is chosen, launches nothing, but the file has still been
        ' written.
        If GetSelectedIndex(OpenModeCombo) = 1 Then : RunShell(JoinText3(uq(Of String)(643719526UI), filePath, ur(Of String)(2385752282UI)), AppWinStyle.NormalFocus, False, -1) : End If
    End Sub

    ''' <summary>
    ''' Builds a query from the marked SummaryGrid rows and fills SourceDataSet01 with the result.
    ''' It copies each result row into a new TypedDataSet and adds text derived from a computed
    ''' balance. It then binds that dataset to a Crystal report, sets four report parameters, and
    ''' shows the report in ReportConfig's viewer. The steps depend on each other in order:
    ''' _accountKey feeds _commandText, the fill feeds the copy loop, and the data source is set
    ''' before the parameters.
    ''' </summary>
    Public Sub PreviewSelectedReport()
        ' The dataset is cleared before the fill because the copy loop below walks every row of
        ' table 0 by index.
        Call ClearDataSet(SourceDataSet01)
        ' _accountKey is a form field that PreviewDateRangeReport also writes. Resetting it here
        ' keeps a key left from an earlier call out of this query.
        _accountKey = ""
        For i = 0 To GetRowCount(GetGridRows(SummaryGrid)) - 1
            If ConditionalEquals(GetCellValue(GetCell(GetRowCells(GetGridRow(GetGridRows(SummaryGrid), i)), ur(Of String)(3444182988UI))), True, False) Then
                ' The first marked row contributes a value from one column. Each later marked row
                ' adds a separator and then a value from another column. For example, with rows 0
                ' and 2 marked, the key is row 0's first-column value, the separator, then row 2's
                ' second-column value.
                If TextLength(_accountKey) = 0 Then
                    _accountKey = ToText(GetCellValue(GetCell(GetRowCells(GetGridRow(GetGridRows(SummaryGrid), i)), ur(Of String)(1208103315UI))))
                Else
                    _accountKey = ToText(JoinValues(JoinText(_accountKey, ur(Of String)(3317847549UI)), GetCellValue(GetCell(GetRowCells(GetGridRow(GetGridRows(SummaryGrid), i)), up(Of String)(2760762608UI)))))
                End If
            End If
        Next
        If TextLength(_accountKey) > 0 Then : _accountKey = JoinText3(us(Of String)(4017684159UI), _accountKey, ur(Of String)(872122437UI)) : End If
        ' The finished command is kept in the field _commandText, so it remains available after
        ' this call.
        _commandText = JoinText3(us(Of String)(1668952071UI), _accountKey, ur(Of String)(164252420UI))
        ' _queryExecutor runs _commandText and fills SourceDataSet01. The loop below reads only
        ' the dataset's first table.
        _queryExecutor.FillDataSet(_commandText, SourceDataSet01)
        ' A fresh TypedDataSet is made on each call, so rows from an earlier preview are never
        ' bound to this report.
        Dim dsResumen As TypedDataSet = New TypedDataSet()
        ' The source and target rows share the index rowIndex. This lines up because each pass
        ' adds exactly one row before setting its values, provided the target table was empty when
        ' the loop began.
        For rowIndex = 0 To GetDataRowCount(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0))) - 1
            ' An empty value array adds a row with default column values, which the SetRowValue
            ' calls below then fill one by one.
            AddTableRow(GetTableRows(GetTable(dsResumen.ReportTables, ut(Of String)(2562646600UI))), New Object() {})
            ' Each SetRowValue copies one source column into one target column. Some copies keep
            ' the column name, and others map it to a different name, so renaming a column on
            ' either side means editing these pairs one at a time.
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, ut(Of String)(2562646600UI))), rowIndex), uq(Of String)(253142887UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), up(Of String)(2760762608UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, uq(Of String)(3005436166UI))), rowIndex), ur(Of String)(1513818954UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ur(Of String)(1513818954UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, uq(Of String)(3005436166UI))), rowIndex), ut(Of String)(3877972581UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), us(Of String)(1901390199UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, ut(Of String)(2562646600UI))), rowIndex), us(Of String)(1970446937UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), us(Of String)(1970446937UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, ut(Of String)(2562646600UI))), rowIndex), ut(Of String)(3159978354UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), us(Of String)(1039360294UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, uq(Of String)(3005436166UI))), rowIndex), us(Of String)(108273651UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), us(Of String)(108273651UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, uq(Of String)(3005436166UI))), rowIndex), ut(Of String)(1293569251UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), us(Of String)(3916682145UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, up(Of String)(3356238871UI))), rowIndex), us(Of String)(2985595502UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), us(Of String)(2985595502UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, ur(Of String)(1402063326UI))), rowIndex), uq(Of String)(702820592UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), us(Of String)(3622465418UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, up(Of String)(3356238871UI))), rowIndex), us(Of String)(2859502619UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), uq(Of String)(2305262899UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, up(Of String)(3356238871UI))), rowIndex), ut(Of String)(1098765024UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ut(Of String)(1098765024UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, us(Of String)(4125964312UI))), rowIndex), ut(Of String)(154428677UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), uq(Of String)(4072632759UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, ur(Of String)(1402063326UI))), rowIndex), us(Of String)(1272860692UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ur(Of String)(3399337938UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, us(Of String)(4125964312UI))), rowIndex), up(Of String)(2821455479UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ut(Of String)(3609026600UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, ut(Of String)(2562646600UI))), rowIndex), us(Of String)(3219095900UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), up(Of String)(3578174771UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, up(Of String)(3356238871UI))), rowIndex), ut(Of String)(3601605403UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), up(Of String)(1691545022UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, up(Of String)(3356238871UI))), rowIndex), up(Of String)(1563702313UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ut(Of String)(1922579330UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, ut(Of String)(2562646600UI))), rowIndex), up(Of String)(1435859604UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ur(Of String)(3123518999UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, ut(Of String)(2562646600UI))), rowIndex), uq(Of String)(722071926UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), us(Of String)(2648475176UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, us(Of String)(4125964312UI))), rowIndex), up(Of String)(3961702898UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ur(Of String)(662845537UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, up(Of String)(3356238871UI))), rowIndex), uq(Of String)(3735276025UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), us(Of String)(810520121UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, uq(Of String)(3005436166UI))), rowIndex), ut(Of String)(356654101UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), up(Of String)(2187370000UI))))
            ' The source value is converted to a number, rounded, and then passed through CInt
            ' before CalculateBalance sees it. A value outside the Integer range makes CInt throw
            ' an OverflowException and ends the preview.
            Dim monto As Double = CalculateBalance(CInt(RoundValue(ToNumber(ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ut(Of String)(4247170549UI)))))))
            ' Exactly one Case runs for any ordinary number. Each Case writes a fixed marker text
            ' and a formatted amount into its own pair of columns. For example, -250.5 takes the
            ' third Case and shows AbsValue's 250.5, so there the sign is carried by which columns
            ' are filled. A NaN would match no Case, because every comparison with NaN is false.
            Select Case monto
                Case Is = 0
                    SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, up(Of String)(3356238871UI))), rowIndex), ur(Of String)(2639874232UI), ur(Of String)(3862736788UI))
                    SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, up(Of String)(3356238871UI))), rowIndex), us(Of String)(3110815747UI), FormatValue(monto, ur(Of String)(2593578110UI)))
                Case Is > 0
                    SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, us(Of String)(4125964312UI))), rowIndex), ut(Of String)(501433270UI), up(Of String)(2727362288UI))
                    SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, ur(Of String)(1402063326UI))), rowIndex), uq(Of String)(3573983227UI), FormatValue(monto, up(Of String)(2413454263UI)))
                Case Is < 0
                    SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, ur(Of String)(1402063326UI))), rowIndex), us(Of String)(3068784786UI), up(Of String)(1832463325UI))
                    SetRowValue(GetDataRow(GetTableRows(GetTable(dsResumen.ReportTables, up(Of String)(3356238871UI))), rowIndex), up(Of String)(1970642996UI), FormatValue(AbsValue(monto), uq(Of String)(2117163238UI)))
            End Select
        Next
        ' The report path drops the last 9 characters of the startup path and then appends a fixed
        ' relative name. For example, with a 30-character startup path, the first 21 characters
        ' are kept.
        Dim rpt As ReportDocument = NewReportDocument()
        LoadCrystalReport(rpt, JoinText(LeftText(GetStartupPath(), LengthOf(GetStartupPath()) - 9), up(Of String)(3473744618UI)))
        ' The dataset is attached before the parameters are set, and each parameter is then looked
        ' up through the report's data definition.
        SetCrystalDataSource(rpt, dsResumen)
        Dim paramValues As ParameterValues = NewParameterValues()
        Dim Value As ParameterDiscreteValue = NewDiscreteValue()
        ' Each parameter follows the same steps: set Value, find the field by name, take its
        ' current values, clear them, add Value, and apply. The clear step leaves exactly one
        ' value per parameter, even if the report file had stored defaults.
        SetDiscreteValue(Value, AppSettings.HeaderText1)
        Dim P1 As ParameterFieldDefinition = GetParameterField(GetParameterFields(GetDataDefinition(rpt)), us(Of String)(1284527195UI))
        paramValues = GetCurrentValues(P1)
        ClearParameterValues(paramValues)
        AddParameterValue(paramValues, Value)
        ApplyCurrentValues(P1, paramValues)
        ' The same Value object is reused for each parameter. It is reset just before each
        ' AddParameterValue, so the order of these steps matters.
        SetDiscreteValue(Value, AppSettings.HeaderText2)
        Dim P2 As ParameterFieldDefinition = GetParameterField(GetParameterFields(GetDataDefinition(rpt)), us(Of String)(359586779UI))
        paramValues = GetCurrentValues(P2)
        ClearParameterValues(paramValues)
        AddParameterValue(paramValues, Value)
        ApplyCurrentValues(P2, paramValues)
        SetDiscreteValue(Value, AppSettings.HeaderText3)
        Dim P3 As ParameterFieldDefinition = GetParameterField(GetParameterFields(GetDataDefinition(rpt)), ut(Of String)(3391888566UI))
        paramValues = GetCurrentValues(P3)
        ClearParameterValues(paramValues)
        AddParameterValue(paramValues, Value)
        ApplyCurrentValues(P3, paramValues)
        ' The fourth parameter is ToDatePicker's value. FromDatePicker is not used in this report.
        SetDiscreteValue(Value, GetPickerValue(ToDatePicker))
        Dim P4 As ParameterFieldDefinition = GetParameterField(GetParameterFields(GetDataDefinition(rpt)), us(Of String)(1777232224UI))
        paramValues = GetCurrentValues(P4)
        ClearParameterValues(paramValues)
        AddParameterValue(paramValues, Value)
        ApplyCurrentValues(P4, paramValues)
        ' The viewer's previous report is released before the new source is assigned.
        ReleaseViewerReport()
        ' ReportConfig is reached through My.Forms, so this call and PreviewDateRangeReport share
        ' the same form and viewer.
        SetReportSource(My.Forms.ReportConfig.ReportViewer, rpt)
        ' The viewer is refreshed after its source is set, so it renders with the parameter values
        ' applied above.
        RefreshViewer(My.Forms.ReportConfig.ReportViewer)
        ShowForm(My.Forms.ReportConfig)
    End Sub

    ''' <summary>
    ''' Follows the same flow as PreviewSelectedReport, but limits the query to the range between
    ''' FromDatePicker and ToDatePicker. It binds a different report file and sets two date
    ''' parameters. Both methods share _accountKey, _commandText, SourceDataSet01 and the
    ''' ReportConfig viewer, so a later call replaces what an earlier one left.
    ''' </summary>
    Public Sub PreviewDateRangeReport()
        Call ClearDataSet(SourceDataSet01)
        _accountKey = ""
        For i = 0 To GetRowCount(GetGridRows(SummaryGrid)) - 1
            ' The marker test reads the same column that ExportCheckedRowsToFile uses, so an
            ' export and this preview act on the same rows.
            If ConditionalEquals(GetCellValue(GetCell(GetRowCells(GetGridRow(GetGridRows(SummaryGrid), i)), us(Of String)(215681166UI))), True, False) Then
                If TextLength(_accountKey) = 0 Then
                    _accountKey = ToText(GetCellValue(GetCell(GetRowCells(GetGridRow(GetGridRows(SummaryGrid), i)), ur(Of String)(1208103315UI))))
                Else
                    ' Later keys come from the column that the Else branch of
                    ' ExportCheckedRowsToFile passes to BuildJournalEntries. This method uses its
                    ' own separator text.
                    _accountKey = ToText(JoinValues(JoinText(_accountKey, up(Of String)(1652935806UI)), GetCellValue(GetCell(GetRowCells(GetGridRow(GetGridRows(SummaryGrid), i)), uq(Of String)(253142887UI)))))
                End If
            End If
        Next
        ' The prefix differs from PreviewSelectedReport's, but the suffix is the same. An empty
        ' key again stays unwrapped.
        If TextLength(_accountKey) > 0 Then : _accountKey = JoinText3(uq(Of String)(891587477UI), _accountKey, ur(Of String)(872122437UI)) : End If
        ' ConcatAll joins seven parts in order: fixed text, key, fixed text, from-date, fixed
        ' text, to-date, fixed text. Both dates are formatted with AppSettings.DateFormat and
        ' placed in the command text as text, so that setting must produce a form the query
        ' accepts.
        _commandText = ConcatAll({ur(Of String)(2609977532UI), _accountKey, us(Of String)(467866932UI), FormatValue(GetPickerValue(FromDatePicker), AppSettings.DateFormat), ut(Of String)(2165616949UI), FormatValue(GetPickerValue(ToDatePicker), AppSettings.DateFormat), ut(Of String)(4032026052UI)})
        _queryExecutor.FillDataSet(_commandText, SourceDataSet01)
        ' A fresh TypedDataSet is made for this report, separate from the one in
        ' PreviewSelectedReport.
        Dim dsOtrosGtos As TypedDataSet = New TypedDataSet()
        ' As in the other preview, rowIndex names both the source row and the row just added. The
        ' two line up only while the target table starts empty.
        For rowIndex = 0 To GetDataRowCount(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0))) - 1
            AddTableRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, ut(Of String)(1430927223UI))), New Object() {})
            ' Columns are copied one pair at a time, with several source names mapped to different
            ' target names.
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, ut(Of String)(1430927223UI))), rowIndex), uq(Of String)(707408590UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ut(Of String)(2967027232UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, up(Of String)(2696351402UI))), rowIndex), ur(Of String)(3658181643UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ut(Of String)(736988253UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, uq(Of String)(3760122501UI))), rowIndex), up(Of String)(1274535745UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), us(Of String)(1513108094UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, up(Of String)(2696351402UI))), rowIndex), us(Of String)(2125759779UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), us(Of String)(2125759779UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, ut(Of String)(1430927223UI))), rowIndex), uq(Of String)(1539494082UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ur(Of String)(3901201738UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, uq(Of String)(3760122501UI))), rowIndex), up(Of String)(4045727495UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ur(Of String)(3871305038UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, up(Of String)(2696351402UI))), rowIndex), us(Of String)(4075592942UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ur(Of String)(2696189676UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, ur(Of String)(365329609UI))), rowIndex), ur(Of String)(3963897282UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), us(Of String)(2850289572UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, us(Of String)(2053636221UI))), rowIndex), uq(Of String)(135226774UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), up(Of String)(2248331239UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, up(Of String)(2696351402UI))), rowIndex), uq(Of String)(466035123UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ut(Of String)(3360350673UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, ur(Of String)(365329609UI))), rowIndex), ut(Of String)(377064587UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), up(Of String)(341027566UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, us(Of String)(2053636221UI))), rowIndex), uq(Of String)(3267300229UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ut(Of String)(751830647UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, ut(Of String)(1430927223UI))), rowIndex), us(Of String)(1072178208UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), uq(Of String)(3716977934UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, uq(Of String)(3760122501UI))), rowIndex), ut(Of String)(1306558540UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ut(Of String)(1306558540UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, ur(Of String)(365329609UI))), rowIndex), ur(Of String)(2007114504UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), up(Of String)(3790042077UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, ur(Of String)(365329609UI))), rowIndex), ut(Of String)(3126596133UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ur(Of String)(847891843UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, ut(Of String)(1430927223UI))), rowIndex), ut(Of String)(2367842373UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), up(Of String)(2440665984UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, ut(Of String)(1430927223UI))), rowIndex), up(Of String)(1438598236UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ut(Of String)(4039447249UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, uq(Of String)(3760122501UI))), rowIndex), ur(Of String)(3452382699UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), up(Of String)(2195317528UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, uq(Of String)(3760122501UI))), rowIndex), ut(Of String)(1985655116UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), uq(Of String)(33702266UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, uq(Of String)(3760122501UI))), rowIndex), ut(Of String)(744418227UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), uq(Of String)(4149078673UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, up(Of String)(2696351402UI))), rowIndex), ut(Of String)(2360421176UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), us(Of String)(1038487656UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, uq(Of String)(3760122501UI))), rowIndex), up(Of String)(2067474819UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), us(Of String)(2011605260UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, us(Of String)(2053636221UI))), rowIndex), uq(Of String)(1498023883UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ur(Of String)(817995143UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, uq(Of String)(3760122501UI))), rowIndex), up(Of String)(717924127UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ur(Of String)(47130134UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, ur(Of String)(365329609UI))), rowIndex), ur(Of String)(1575708329UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), up(Of String)(590081418UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, us(Of String)(2053636221UI))), rowIndex), ut(Of String)(4187853635UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), up(Of String)(1346800710UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, ut(Of String)(1430927223UI))), rowIndex), ur(Of String)(3424950513UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), us(Of String)(2149895781UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, ut(Of String)(1430927223UI))), rowIndex), ut(Of String)(4180432438UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ur(Of String)(3134183224UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, ut(Of String)(1430927223UI))), rowIndex), uq(Of String)(3105054188UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ur(Of String)(4001486972UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, up(Of String)(2696351402UI))), rowIndex), uq(Of String)(1557195364UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), up(Of String)(973609545UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, ur(Of String)(365329609UI))), rowIndex), ut(Of String)(634997262UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ur(Of String)(688458112UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, us(Of String)(2053636221UI))), rowIndex), ut(Of String)(1080225197UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), uq(Of String)(1854631951UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, ur(Of String)(365329609UI))), rowIndex), up(Of String)(2487048129UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), ur(Of String)(1911320668UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, ur(Of String)(365329609UI))), rowIndex), up(Of String)(2081261748UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), up(Of String)(2081261748UI))))
            SetRowValue(GetDataRow(GetTableRows(GetTable(dsOtrosGtos.ReportTables, ur(Of String)(365329609UI))), rowIndex), up(Of String)(312137746UI), ObjectValue(GetRowValue(GetDataRow(GetTableRows(GetTableAt(GetTables(SourceDataSet01), 0)), rowIndex), uq(Of String)(4321693UI))))
        Next
        ' The report path uses the same trim of 9 characters from the startup path, followed by a
        ' different fixed report name.
        Dim rpt As ReportDocument = NewReportDocument()
        LoadCrystalReport(rpt, JoinText(LeftText(GetStartupPath(), LengthOf(GetStartupPath()) - 9), up(Of String)(4117992460UI)))
        SetCrystalDataSource(rpt, dsOtrosGtos)
        Dim paramValues As ParameterValues = NewParameterValues()
        Dim Value As ParameterDiscreteValue = NewDiscreteValue()
        ' The first parameter takes the same From date that bounds the query above, so the report
        ' and its data describe the same range.
        SetDiscreteValue(Value, GetPickerValue(FromDatePicker))
        Dim P1 As ParameterFieldDefinition = GetParameterField(GetParameterFields(GetDataDefinition(rpt)), ur(Of String)(2477906896UI))
        paramValues = GetCurrentValues(P1)
        ClearParameterValues(paramValues)
        AddParameterValue(paramValues, Value)
        ApplyCurrentValues(P1, paramValues)
        ' The second parameter repeats the pattern with ToDatePicker, reusing Value after
        ' resetting it.
        SetDiscreteValue(Value, GetPickerValue(ToDatePicker))
        Dim P2 As ParameterFieldDefinition = GetParameterField(GetParameterFields(GetDataDefinition(rpt)), ut(Of String)(649839656UI))
        paramValues = GetCurrentValues(P2)
        ClearParameterValues(paramValues)
        AddParameterValue(paramValues, Value)
        ApplyCurrentValues(P2, paramValues)
        ' The viewer is released, given the new source, refreshed and shown, in the same order as
        ' in PreviewSelectedReport.
        ReleaseViewerReport()
        SetReportSource(My.Forms.ReportConfig.ReportViewer, rpt)
        RefreshViewer(My.Forms.ReportConfig.ReportViewer)
        ShowForm(My.Forms.ReportConfig)
    End Sub

End Class

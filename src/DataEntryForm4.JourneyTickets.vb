' Loads booking rows into a typed dataset and renders a Crystal Reports document from them, then
' prints it, previews it or exports it as PDF. It also validates and saves entries, fills a
' message template from form fields and sends it, and keeps detail-grid totals in step when rows
' are edited or deleted. PrintReport is the shared output path: the grid-click handlers and the
' two copy-choice handlers all reach it after checking that the focused grid row matches the id
' held in a label. Every query goes through the shared _sqlText field, so each assignment must sit
' directly before the DataAdapter call that uses it.
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class DataEntryForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Template that BuildFilterAndExport copies into _currentFilter before each substitution pass,
    ''' so the replacements never alter the template itself.
    ''' </summary>
    Private _filterTemplate As String
    ''' <summary>
    ''' Shows the sum of one TotalsGrid column; DetailsKeyDown rebuilds it after each delete.
    ''' </summary>
    Friend SummaryTextBox As New TextBox
    ''' <summary>
    ''' Running totals adjusted by DetailsKeyDown, which reads rows 0 to 2 directly, so it must hold
    ''' at least three rows before a delete.
    ''' </summary>
    Friend TotalsGrid As New DataGridView

    ''' <summary>
    ''' Output depends on the flags: thermal with cash prints one copy at once, thermal without cash
    ''' opens the viewer, and non-thermal asks the user. file_prefix names the report file, screen_H
    ''' feeds the first parameter and the export name, and tag_updt turns on PDF export.
    ''' </summary>
    Public Sub PrintReport(ByVal booking_id As Integer, ByVal cash As Boolean, ByVal thermal As Boolean, ByVal file_prefix As String, ByVal screen_H As String, ByVal tag_updt As Boolean)

        Dim ds As DataSet = New DataSet
        _sqlText = "" & booking_id
        ' Only the first table of the filled dataset is read below.
        DataAdapter.FillDataSet(_sqlText, ds)

        Dim rptData As New TypedDataSet

        Dim rptDoc As ReportDocument
        Dim crParameter As ParameterValues
        Dim crParameterDiscreteValue As ParameterDiscreteValue
        Dim crParameterField As ParameterFieldDefinition
        Dim gCount As Integer

        'loop on dataset and subtables in a dataset

        For g As Integer = 0 To ds.Tables(0).Rows.Count - 1

            ' Each new row is filled cell by cell by column index, so the Journey table needs at
            ' least as many columns as the query result, in the same order. Row g here lines up
            ' with row g of ds only because rptData starts empty.
            rptData.Tables("Journey").Rows.Add()

            For j As Integer = 0 To ds.Tables(0).Columns.Count - 1

                rptData.Tables("Journey").Rows(g)(j) = ds.Tables(0).Rows(g)(j)

            Next

        Next

        'Create CrystalReport document and set the filename to the main report
        rptDoc = New ReportDocument
        ' Drops the last nine characters of the startup path before appending file_prefix; a
        ' 21-character path keeps its first 12. A startup path shorter than nine characters makes
        ' the length negative and Left throws.
        rptDoc.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & file_prefix)

        'Send the dataset to the main report
        rptDoc.SetDataSource(rptData)

        ' One discrete value object is reused for every parameter. Each block sets its Value,
        ' clears the field's current values, adds it and applies, so each field ends with exactly
        ' one value.
        crParameter = New ParameterValues
        crParameterDiscreteValue = New ParameterDiscreteValue

        crParameterDiscreteValue.Value = screen_H
        crParameterField = rptDoc.DataDefinition.ParameterFields.Item("")
        crParameter = crParameterField.CurrentValues
        crParameter.Clear()
        crParameter.Add(crParameterDiscreteValue)
        crParameterField.ApplyCurrentValues(crParameter)

        crParameterDiscreteValue.Value = AppSettings.CompanyName
        crParameterField = rptDoc.DataDefinition.ParameterFields.Item("")
        crParameter = crParameterField.CurrentValues
        crParameter.Clear()
        crParameter.Add(crParameterDiscreteValue)
        crParameterField.ApplyCurrentValues(crParameter)

        crParameterDiscreteValue.Value = AppSettings.CompanyAddress
        crParameterField = rptDoc.DataDefinition.ParameterFields.Item("")
        crParameter = crParameterField.CurrentValues
        crParameter.Clear()
        crParameter.Add(crParameterDiscreteValue)
        crParameterField.ApplyCurrentValues(crParameter)

        crParameterDiscreteValue.Value = AppSettings.CompanyPhone
        crParameterField = rptDoc.DataDefinition.ParameterFields.Item("")
        crParameter = crParameterField.CurrentValues
        crParameter.Clear()
        crParameter.Add(crParameterDiscreteValue)
        crParameterField.ApplyCurrentValues(crParameter)

        crParameterDiscreteValue.Value = AppSettings.CompanyEmail
        crParameterField = rptDoc.DataDefinition.ParameterFields.Item("")
        crParameter = crParameterField.CurrentValues
        crParameter.Clear()
        crParameter.Add(crParameterDiscreteValue)
        crParameterField.ApplyCurrentValues(crParameter)

        ' The first query turns the _countLabel id into a count. A count of zero sets the last
        ' parameter to 0 without running the second query. Otherwise the second query result is
        ' used, and a missing result also becomes 0, so the parameter always gets a value.
        _sqlText = "" & Val(_countLabel.Text)
        gCount = CInt(DataAdapter.ExecuteScalar(_sqlText))

        If gCount = 0 Then
            crParameterDiscreteValue.Value = 0
        Else
            _sqlText = "" & gCount & ""
            crParameterDiscreteValue.Value = DataAdapter.ExecuteScalar(_sqlText)
            If crParameterDiscreteValue.Value = Nothing Then
                crParameterDiscreteValue.Value = 0
            End If
        End If

        crParameterField = rptDoc.DataDefinition.ParameterFields.Item("")
        crParameter = crParameterField.CurrentValues
        crParameter.Clear()
        crParameter.Add(crParameterDiscreteValue)
        crParameterField.ApplyCurrentValues(crParameter)

        ' PrintToPrinter(1, False, 0, 0) sends one uncollated copy of all pages, since start and
        ' end page 0 mean the whole report.
        If thermal Then
            If cash Then
                rptDoc.PrintToPrinter(1, False, 0, 0)
            Else
                My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = rptDoc
                My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
                My.Forms.ReportConfig.Show()
            End If
        Else
            ' Val turns empty or non-numeric input into 0, which falls to Case Else and does
            ' nothing.
            Select Case Math.Round(Val(InputBox("" & AppSettings.PrinterCopies & "", "", "", -1, -1)))
                ' Math.Round on the typed number picks the case: 1.4 rounds to 1 and prints, 1.5
                ' rounds to 2 and previews. Banker's rounding sends 2.5 to 2 but 0.5 to 0, which
                ' does nothing. The copy count comes from Val of the setting, so a non-numeric
                ' setting yields 0 copies.
                Case 1
                    rptDoc.PrintToPrinter(CInt(Val(AppSettings.PrinterCopies)), False, 0, 0)
                Case 2
                    My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = rptDoc
                    My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
                    My.Forms.ReportConfig.Show()
                Case Else
            End Select

        End If

        ' Export needs the viewer to hold the document, which also keeps the cleanup step below
        ' from closing it.
        If tag_updt And tag_updt Then

            If Not Directory.Exists("") Then
                ' Creates the export folder under the startup path before ExportToDisk writes into
                ' it.
                Directory.CreateDirectory(Application.StartupPath & "")
            End If

            ' The file name joins the contact text and screen_H, so a second export with the same
            ' pair overwrites the first file.
            Dim export_file As String = Application.StartupPath & "" & ContactTextBox.Text & "" & screen_H & ""

            My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = rptDoc
            My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
            rptDoc.ExportToDisk(ExportFormatType.PortableDocFormat, export_file)

        End If

        ' A document not handed to the viewer is released once printing and export are done.
        If My.Forms.ReportConfig.CrystalReportViewer1.ReportSource IsNot rptDoc Then
            rptDoc.Close()
            rptDoc.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Checks run in order and each failure focuses the offending control and stops. After that the
    ''' available amount is fetched, the record is inserted, the inputs are reset, the grid is
    ''' refreshed and, depending on a setting, a message is sent.
    ''' </summary>
    Private Sub SaveEntry(ByVal sender As Object, ByVal e As System.EventArgs)

        If _typeComboBox.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            _typeComboBox.Focus()
            Exit Sub
        End If
        If Val(QuantityBox.Text) = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            QuantityBox.Focus()
            Exit Sub
        End If
        If _typeComboBox.SelectedIndex = -1 And Val(QuantityBox.Text) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            _typeComboBox.Focus()
            Exit Sub
        End If

        ' The looked-up amount stays in Line2TextBox; BuildFilterAndExport later puts it into the
        ' message template as one of its tokens.
        _sqlText = "" & Val(DateRangeLabel.Text)
        Line2TextBox.Text = CStr(DataAdapter.ExecuteScalar(_sqlText))

        ' With the setting matched, a quantity above the fetched amount is refused, e.g. 5 against
        ' 3. Val treats a blank or non-numeric amount as 0.
        If AppSettings.ValidateAmount = "" AndAlso Val(QuantityBox.Text) > Val(Line2TextBox.Text) Then
            MsgBox("", MsgBoxStyle.Information)
            QuantityBox.Focus()
            Exit Sub
        End If

        Dim text_val As String = ""
        ' Holds the configured from and to dates, each formatted with DateFormat, and is passed to
        ' InsertRecord.
        text_val = "" & Format(AppSettings.FromDate, AppSettings.DateFormat) & "" & Format(AppSettings.ToDate, AppSettings.DateFormat) & ""

        ' A zero count stops here, before InsertRecord runs.
        Dim recordCount As Integer = CountMatchingRecords("")
        If recordCount = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If

        InsertRecord(CInt(Val(DateRangeLabel.Text)), recordCount, NoteTextBox.Text, text_val, SecondaryDatePicker.Text)

        MsgBox("", MsgBoxStyle.Information)
        QuantityBox.Clear()
        SecondaryTextBox.Clear()
        ' SaveRecord runs before LoadSelectedRecord so the reload sees the saved state, with the
        ' grid focused in between.
        SaveRecord(AppSettings.DefaultFilter, CInt(Val(DateRangeLabel.Text)))
        _gridControl.Focus()
        LoadSelectedRecord()

        If AppSettings.AutoSendSms = "" Then
            BuildFilterAndExport()
        End If

    End Sub

    ''' <summary>
    ''' Exits at once unless ProfitLabel holds exactly ten numeric characters without the excluded
    ''' substring. Ten digits pass, while nine digits or any letter exit. After that it fills the
    ''' template tokens and sends the message, either directly or after the user confirms.
    ''' </summary>
    Public Sub BuildFilterAndExport()

        If Not Len(ProfitLabel.Text.ToString) = 10 Or Not IsNumeric(ProfitLabel.Text) Or ProfitLabel.Text.ToString.Contains("") Then
            Exit Sub
        End If

        _currentFilter = _filterTemplate

        ' Each pass takes the first tag and replaces every occurrence of it with String.Replace,
        ' so a tag used several times is handled once. The loop ends when no marker remains.
        While _currentFilter.Contains("")

            _currentFilter.Substring(_currentFilter.IndexOf("") + 1, _currentFilter.IndexOf("") - _currentFilter.IndexOf("") - 1)
            ' The tag runs from the opening marker through the closing one, inclusive: markers at
            ' 4 and 10 give length 10 - 4 + 1 = 7.
            Dim fieldTag As String = _currentFilter.Substring(_currentFilter.IndexOf(""), _currentFilter.IndexOf("") - _currentFilter.IndexOf("") + 1)

            Select Case fieldTag
                Case ""
                    _currentFilter = _currentFilter.Replace(fieldTag, AppSettings.CompanyName)
                Case ""
                    _currentFilter = _currentFilter.Replace(fieldTag, NoteTextBox.Text)
                Case ""
                    _currentFilter = _currentFilter.Replace(fieldTag, ContactTextBox.Text)
                Case ""
                    _currentFilter = _currentFilter.Replace(fieldTag, DepthBox.Text)
                Case ""
                    _currentFilter = _currentFilter.Replace(fieldTag, Line2TextBox.Text)
                Case ""
                    _currentFilter = _currentFilter.Replace(fieldTag, Line1TextBox.Text)
                Case ""
                    _currentFilter = _currentFilter.Replace(fieldTag, DatePicker.Text)
                Case ""
                    _currentFilter = _currentFilter.Replace(fieldTag, CodeTextBox.Text)
            End Select

        End While

        ' In confirm mode the number and message are shown first and then a yes/no prompt follows;
        ' the message goes out only on Yes. Otherwise it is sent with no prompt.
        If AppSettings.ConfirmSms = "" Then
            MsgBox("" & ProfitLabel.Text & "" & _currentFilter, MsgBoxStyle.OkOnly)
            If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                AppSettings.SendSms(ProfitLabel.Text, _currentFilter, CInt(Val(DateRangeLabel.Text)), "")
                Exit Sub
            End If
        Else
            AppSettings.SendSms(ProfitLabel.Text, _currentFilter, CInt(Val(DateRangeLabel.Text)), "")
        End If

    End Sub

    ''' <summary>
    ''' Acts only when exactly one grid row is selected; zero or several selected rows do nothing,
    ''' with no message. A focused row whose cell differs from the DateRangeLabel id gets a message
    ''' instead of a print.
    ''' </summary>
    Private Sub OpenFirstRecordClick(ByVal sender As Object, ByVal e As System.EventArgs)

        If _gridView.SelectedRowsCount = 1 Then
            If _gridView.GetFocusedRowCellValue("") = Val(DateRangeLabel.Text) Then
                PrintReport(CInt(Val(DateRangeLabel.Text)), AppSettings.ReceiptReport)
                Exit Sub
            End If
            MsgBox("", MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' Same single-row and id guard as OpenFirstRecordClick, leading to the summary print.
    ''' </summary>
    Private Sub EditRecordClick(ByVal sender As Object, ByVal e As System.EventArgs)

        If _gridView.SelectedRowsCount = 1 Then
            If _gridView.GetFocusedRowCellValue("") = Val(DateRangeLabel.Text) Then
                PrintSummaryReport(CInt(Val(DateRangeLabel.Text)), AppSettings.SummaryReport)
                Exit Sub
            End If
            MsgBox("", MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' Same guard again, leading to PrintReport2 with the detail report setting.
    ''' </summary>
    Private Sub ViewRecordClick(ByVal sender As Object, ByVal e As System.EventArgs)

        If _gridView.SelectedRowsCount = 1 Then
            If _gridView.GetFocusedRowCellValue("") = Val(DateRangeLabel.Text) Then
                PrintReport2(CInt(Val(DateRangeLabel.Text)), AppSettings.DetailReport)
                Exit Sub
            End If
            MsgBox("", MsgBoxStyle.Information)
        End If

    End Sub

    Private Sub DetailsKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' And binds tighter than Or, so these are three alternative ASCII ranges: A-Z, a-z and
        ' 0-9. Any other key is ignored.
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or
            Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or
            Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then

            ' The typed character seeds the search for the modal lookup dialog, which opens only
            ' from the matching column.
            AppSettings.SearchText = CStr(e.KeyChar)
            If DetailGrid.Columns(DetailGrid.CurrentCell.ColumnIndex).Name = "" Then

                AppSettings.LookupMode = ""
                My.Forms.HelpNavigator.ShowDialog()
            End If
        End If

    End Sub

    Private Sub DetailsKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode
            Case Keys.Delete

                If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                    ' A zero in this cell means only the in-memory rows and totals change. Any
                    ' other value also runs a database delete and then triggers ExportButton.
                    If CDbl(DetailGrid.CurrentRow.Cells("").Value) = 0 Then

                        ' The current row's value is taken off each of the first three TotalsGrid
                        ' rows before the row itself is removed.
                        TotalsGrid.Rows(0).Cells("").Value = TotalsGrid.Rows(0).Cells("").Value - DetailGrid.CurrentRow.Cells("").Value
                        TotalsGrid.Rows(1).Cells("").Value = TotalsGrid.Rows(1).Cells("").Value - DetailGrid.CurrentRow.Cells("").Value
                        TotalsGrid.Rows(2).Cells("").Value = TotalsGrid.Rows(2).Cells("").Value - DetailGrid.CurrentRow.Cells("").Value
                        ' Removing the row before the sums below keeps its values out of the
                        ' rebuilt totals.
                        DetailGrid.Rows.RemoveAt(DetailGrid.CurrentCell.RowIndex)

                        Dim sum As Double = 0
                        For i As Integer = 0 To TotalsGrid.Rows.Count - 1
                            ' Blank cells are skipped so CDbl never sees an empty value.
                            If TotalsGrid.Rows(i).Cells("").Value <> "" Then
                                sum += CDbl(TotalsGrid.Rows(i).Cells("").Value)
                            End If
                        Next
                        SummaryTextBox.Text = CStr(sum)

                        DescriptionTextBox.Clear()
                        ' Clear plus Val makes the running text start at 0, so the loop rebuilds
                        ' the sum from the remaining rows.
                        For i As Integer = 0 To DetailGrid.Rows.Count - 1
                            If DetailGrid.Rows(i).Cells("").Value <> "" Then
                                DescriptionTextBox.Text = CStr(Val(DescriptionTextBox.Text) + CDbl(DetailGrid.Rows(i).Cells("").Value))
                            End If
                        Next

                        TotalBox.Clear()
                        For i As Integer = 0 To DetailGrid.Rows.Count - 1
                            If DetailGrid.Rows(i).Cells("").Value <> "" Then
                                TotalBox.Text = CStr(Val(TotalBox.Text) + CDbl(DetailGrid.Rows(i).Cells("").Value))
                            End If
                        Next

                    Else

                        ' In this branch the row stays in the grid while its values are subtracted
                        ' from the text boxes, because its key cell is still needed for the delete
                        ' statement.
                        TotalsGrid.Rows(0).Cells("").Value = TotalsGrid.Rows(0).Cells("").Value - DetailGrid.CurrentRow.Cells("").Value
                        TotalsGrid.Rows(1).Cells("").Value = TotalsGrid.Rows(1).Cells("").Value - DetailGrid.CurrentRow.Cells("").Value
                        TotalsGrid.Rows(2).Cells("").Value = TotalsGrid.Rows(2).Cells("").Value - DetailGrid.CurrentRow.Cells("").Value

                        Dim total As Double = 0
                        For i As Integer = 0 To TotalsGrid.Rows.Count - 1
                            If TotalsGrid.Rows(i).Cells("").Value <> "" Then
                                total += CDbl(TotalsGrid.Rows(i).Cells("").Value)
                            End If
                        Next
                        SummaryTextBox.Text = CStr(total)

                        DescriptionTextBox.Text = CStr(CDbl(DescriptionTextBox.Text) - CDbl(DetailGrid.CurrentRow.Cells("").Value))
                        TotalBox.Text = CStr(CDbl(TotalBox.Text) - CDbl(DetailGrid.CurrentRow.Cells("").Value))

                        ' The key cell is read while the row still exists; the row is removed only
                        ' after the delete has run.
                        _sqlText = "" & CDbl(DetailGrid.CurrentRow.Cells("").Value)
                        DataAdapter.ExecuteNonQuery(_sqlText)

                        DetailGrid.Rows.RemoveAt(DetailGrid.CurrentCell.RowIndex)
                        ExportButton.PerformClick()

                    End If

                End If

            Case Keys.F1
                If DetailGrid.Columns(DetailGrid.CurrentCell.ColumnIndex).Name = "" Then

                    AppSettings.LookupMode = ""
                    My.Forms.HelpNavigator.ShowDialog()
                End If

            ' Matches every key not handled above. Escape moves focus to GridDetail1; Return is
            ' suppressed and replaced by a sent keystroke.
            Case e.KeyCode
                If e.KeyCode = Keys.Escape Then
                    GridDetail1.Focus()
                End If
                If e.KeyCode = Keys.Return Then
                    ' Suppressing the key stops the grid's own Enter handling, so only the sent
                    ' keystroke acts.
                    e.SuppressKeyPress = True
                    SendKeys.Send("")
                End If
        End Select

    End Sub

    Private Sub DetailsCellChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        ' Only edits in the listed columns trigger recalculation; other columns fall through
        ' untouched.
        Select Case DetailGrid.Columns(DetailGrid.CurrentCell.ColumnIndex).Name

            Case ""

                DetailGrid.CurrentRow.Cells("").Value = DetailGrid.CurrentRow.Cells("").Value
                DetailGrid.CurrentRow.Cells("").Value = DetailGrid.CurrentRow.Cells("").Value

            Case "", "", "", ""

                ' The product is stored as text in NumberFormat; e.g. 3 times 2.5 gives 7.5
                ' written in that format.
                DetailGrid.CurrentRow.Cells("").Value = Format(CDbl(DetailGrid.CurrentRow.Cells("").Value) * CDbl(DetailGrid.CurrentRow.Cells("").Value), AppSettings.NumberFormat)

                ' Comparing the two cells decides which pair of cells gives the second product.
                If DetailGrid.CurrentRow.Cells("").Value <> DetailGrid.CurrentRow.Cells("").Value Then
                    If DetailGrid.CurrentRow.Cells("").Value > DetailGrid.CurrentRow.Cells("").Value Then
                        DetailGrid.CurrentRow.Cells("").Value = Format(CDbl(DetailGrid.CurrentRow.Cells("").Value) * CDbl(DetailGrid.CurrentRow.Cells("").Value), AppSettings.NumberFormat)
                    Else
                        DetailGrid.CurrentRow.Cells("").Value = Format(CDbl(DetailGrid.CurrentRow.Cells("").Value) * CDbl(DetailGrid.CurrentRow.Cells("").Value), AppSettings.NumberFormat)
                    End If
                Else
                    DetailGrid.CurrentRow.Cells("").Value = Format(CDbl(DetailGrid.CurrentRow.Cells("").Value) * CDbl(DetailGrid.CurrentRow.Cells("").Value), AppSettings.NumberFormat)
                End If

                DescriptionTextBox.Clear()
                ' Unlike the delete handler, these loops do not skip blank cells, so CDbl needs a
                ' numeric value in every row of the summed columns.
                For i As Integer = 0 To DetailGrid.Rows.Count - 1
                    DescriptionTextBox.Text = CStr(Val(DescriptionTextBox.Text) + CDbl(DetailGrid.Rows(i).Cells("").Value))
                Next

                TotalBox.Clear()
                For i As Integer = 0 To DetailGrid.Rows.Count - 1
                    TotalBox.Text = CStr(Val(TotalBox.Text) + CDbl(DetailGrid.Rows(i).Cells("").Value))
                Next

                LookupTextBox.Clear()
                For i As Integer = 0 To DetailGrid.Rows.Count - 1
                    LookupTextBox.Text = CStr(Val(LookupTextBox.Text) + CDbl(DetailGrid.Rows(i).Cells("").Value))
                Next

                ' Runs after the three text-box sums are rebuilt, in the same first-then-second
                ' order as the other change handlers.
                UpdateFirstTotals()
                UpdateSecondTotals()

        End Select

    End Sub

    Private Sub DetailsCellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        If DetailGrid.Columns(DetailGrid.CurrentCell.ColumnIndex).Name = "" Then
            AppSettings.LookupMode = ""
            My.Forms.HelpNavigator.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Reruns both totals updates in a fixed order whenever the grid changes.
    ''' </summary>
    Private Sub HandleGridChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        UpdateFirstTotals()
        UpdateSecondTotals()

    End Sub

    ''' <summary>
    ''' Same two updates, in the same order, when the totals change.
    ''' </summary>
    Private Sub HandleTotalsChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        UpdateFirstTotals()
        UpdateSecondTotals()

    End Sub

    Private Sub HandleLoadPlaceholder(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub HandleKeyUpPlaceholder(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    ''' <summary>
    ''' Hands the grid view's contents to its XLS export at the given path.
    ''' </summary>
    Private Sub ConfigureGridView(ByVal sender As Object, ByVal e As System.EventArgs)

        _gridView.ExportToXls("")

    End Sub

    ''' <summary>
    ''' Requires exactly one selected row whose cell matches the _countLabel id. The user then picks
    ''' a copy from a list of four built from query rows, and each pick calls PrintReport as thermal
    ''' non-cash, which opens the viewer.
    ''' </summary>
    Private Sub PrintItemReport(ByVal sender As Object, ByVal e As System.EventArgs)

        If _gridView.SelectedRowsCount <> 1 Then
            Exit Sub
        End If

        If _gridView.GetFocusedRowCellValue("") = Val(_countLabel.Text) Then

            Dim ds As DataSet = New DataSet
            _sqlText = ""
            DataAdapter.FillDataSet(_sqlText, ds)

            ' Reads rows 0 to 3 without checking the count, so the query must return at least four
            ' rows. The prompt's default answer is 1.
            Dim choice As String = InputBox(CStr("" & ds.Tables(0).Rows(0)("") & "" & "" & ds.Tables(0).Rows(1)("") & "" & "" & ds.Tables(0).Rows(2)("") & "" & "" & ds.Tables(0).Rows(3)("") & "" & ""), "", CStr(1), -1, -1)

            Select Case choice
                Case ""
                    PrintReport(CInt(Val(_countLabel.Text)), False, True, AppSettings.JourneyReport, CStr(ds.Tables(0).Rows(0)("")), False)
                Case ""
                    PrintReport(CInt(Val(_countLabel.Text)), False, True, AppSettings.JourneyReport, CStr(ds.Tables(0).Rows(1)("")), False)
                Case ""
                    PrintReport(CInt(Val(_countLabel.Text)), False, True, AppSettings.JourneyReport, CStr(ds.Tables(0).Rows(2)("")), False)
                Case ""
                    PrintReport(CInt(Val(_countLabel.Text)), False, True, AppSettings.JourneyReport, CStr(ds.Tables(0).Rows(3)("")), False)
                ' Prints all four copies in row order. Each call resets the viewer's source, so
                ' the viewer ends up showing the last one.
                Case ""
                    PrintReport(CInt(Val(_countLabel.Text)), False, True, AppSettings.JourneyReport, CStr(ds.Tables(0).Rows(0)("")), False)
                    PrintReport(CInt(Val(_countLabel.Text)), False, True, AppSettings.JourneyReport, CStr(ds.Tables(0).Rows(1)("")), False)
                    PrintReport(CInt(Val(_countLabel.Text)), False, True, AppSettings.JourneyReport, CStr(ds.Tables(0).Rows(2)("")), False)
                    PrintReport(CInt(Val(_countLabel.Text)), False, True, AppSettings.JourneyReport, CStr(ds.Tables(0).Rows(3)("")), False)
                Case Else
                    MsgBox("", MsgBoxStyle.Information)
            End Select

            Exit Sub
        End If

        MsgBox("", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Same flow as PrintItemReport, but cash is True, so each chosen copy goes straight to the
    ''' printer as a single copy rather than to the viewer.
    ''' </summary>
    Private Sub PrintSummaryReport(ByVal sender As Object, ByVal e As System.EventArgs)

        If _gridView.SelectedRowsCount <> 1 Then
            Exit Sub
        End If

        If _gridView.GetFocusedRowCellValue("") = Val(_countLabel.Text) Then

            Dim ds As DataSet = New DataSet
            _sqlText = ""
            DataAdapter.FillDataSet(_sqlText, ds)

            Dim choice As String = InputBox(CStr("" & ds.Tables(0).Rows(0)("") & "" & "" & ds.Tables(0).Rows(1)("") & "" & "" & ds.Tables(0).Rows(2)("") & "" & "" & ds.Tables(0).Rows(3)("") & "" & ""), "", CStr(1), -1, -1)

            Select Case choice
                Case ""
                    PrintReport(CInt(Val(_countLabel.Text)), True, True, AppSettings.JourneyReport, CStr(ds.Tables(0).Rows(0)("")), False)
                Case ""
                    PrintReport(CInt(Val(_countLabel.Text)), True, True, AppSettings.JourneyReport, CStr(ds.Tables(0).Rows(1)("")), False)
                Case ""
                    PrintReport(CInt(Val(_countLabel.Text)), True, True, AppSettings.JourneyReport, CStr(ds.Tables(0).Rows(2)("")), False)
                Case ""
                    PrintReport(CInt(Val(_countLabel.Text)), True, True, AppSettings.JourneyReport, CStr(ds.Tables(0).Rows(3)("")), False)
                ' Sends four direct print jobs one after another, in row order 0 to 3.
                Case ""
                    PrintReport(CInt(Val(_countLabel.Text)), True, True, AppSettings.JourneyReport, CStr(ds.Tables(0).Rows(0)("")), False)
                    PrintReport(CInt(Val(_countLabel.Text)), True, True, AppSettings.JourneyReport, CStr(ds.Tables(0).Rows(1)("")), False)
                    PrintReport(CInt(Val(_countLabel.Text)), True, True, AppSettings.JourneyReport, CStr(ds.Tables(0).Rows(2)("")), False)
                    PrintReport(CInt(Val(_countLabel.Text)), True, True, AppSettings.JourneyReport, CStr(ds.Tables(0).Rows(3)("")), False)
                Case Else
                    MsgBox("", MsgBoxStyle.Information)
            End Select

            Exit Sub
        End If

        MsgBox("", MsgBoxStyle.Information)

    End Sub

End Class

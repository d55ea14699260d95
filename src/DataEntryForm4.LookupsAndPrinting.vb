' Routes keystrokes and events from the form's entry boxes to lookup dialogs or a record list,
' reloads a saved document with its detail grid, filters keys in numeric boxes, and prints the
' current document through a Stimulsoft or a Crystal Reports template. The lookup handlers share
' one pattern: they write a code string into AppSettings.LookupSource or AppSettings.LookupFilter,
' then open a dialog, so the setting is in place before the dialog starts. LoadResults reads a
' header row from skla_now_vrit, then detail rows from skla_now keyed by the value it just put in
' _countLabel, and ends by recomputing both totals. OnSearchEnterPressed relies on LoadResults
' leaving its fixed not-found text in _countLabel to decide whether to move focus. Both print
' methods build their queries from the handle and a number parsed from a label, and choose the
' engine from the template file name.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary

Partial Public Class DataEntryForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created here with New; the lookup handlers compare each sender against it by reference, and
    ''' LoadResults writes the sim column into it.
    ''' </summary>
    Friend GroupTextBox As New System.Windows.Forms.TextBox

    ''' <summary>
    ''' F1 opens the modal lookup for the box that raised the event, and F2 opens the record list
    ''' for editing; other keys, and boxes with no branch, do nothing. Four boxes set LookupSource
    ''' and open ItemLookupForm, DiscountBox and NameBox set LookupFilter and open LookupForm, and
    ''' GroupTextBox sets LookupFilter and opens GroupLookupForm, the same mapping the other
    ''' dispatchers here use.
    ''' </summary>
    Private Sub OnFunctionKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim key As Keys = e.KeyCode
        Select Case key

            Case Keys.F1
                If sender Is CodeBox Then
                    AppSettings.LookupSource = "t1"
                    My.Forms.ItemLookupForm.ShowDialog()
                ElseIf sender Is OwnerTextBox Then
                    AppSettings.LookupSource = "t2"
                    My.Forms.ItemLookupForm.ShowDialog()
                ElseIf sender Is AmountTextBox Then
                    AppSettings.LookupSource = "t3"
                    My.Forms.ItemLookupForm.ShowDialog()
                ElseIf sender Is CodeTextBox Then
                    AppSettings.LookupSource = "t8"
                    My.Forms.ItemLookupForm.ShowDialog()
                ElseIf sender Is DiscountBox Then
                    AppSettings.LookupFilter = "t5"
                    My.Forms.LookupForm.ShowDialog()
                ElseIf sender Is NameBox Then
                    AppSettings.LookupFilter = "t9"
                    My.Forms.LookupForm.ShowDialog()
                ElseIf sender Is GroupTextBox Then
                    AppSettings.LookupFilter = "t10"
                    My.Forms.GroupLookupForm.ShowDialog()
                End If

            ' F2 covers only the four ItemLookupForm boxes; it sets IsEditMode and EditSource and
            ' opens RecordListForm modelessly, so this handler returns at once while the list
            ' stays open.
            Case Keys.F2
                If sender Is CodeBox Then
                    AppSettings.IsEditMode = True
                    AppSettings.EditSource = "t11"
                    ' MdiParent is assigned before Show so the list opens inside the SessionInfo
                    ' window rather than as a separate top-level window.
                    My.Forms.RecordListForm.MdiParent = My.Forms.SessionInfo
                    My.Forms.RecordListForm.Show()
                ElseIf sender Is OwnerTextBox Then
                    AppSettings.IsEditMode = True
                    AppSettings.EditSource = "t12"
                    My.Forms.RecordListForm.MdiParent = My.Forms.SessionInfo
                    My.Forms.RecordListForm.Show()
                ElseIf sender Is AmountTextBox Then
                    AppSettings.IsEditMode = True
                    ' AmountTextBox passes the same code here as for its F1 lookup, while the
                    ' other three boxes use codes that differ from their lookup codes.
                    AppSettings.EditSource = "t3"
                    My.Forms.RecordListForm.MdiParent = My.Forms.SessionInfo
                    My.Forms.RecordListForm.Show()
                ElseIf sender Is CodeTextBox Then
                    AppSettings.IsEditMode = True
                    AppSettings.EditSource = "t14"
                    My.Forms.RecordListForm.MdiParent = My.Forms.SessionInfo
                    My.Forms.RecordListForm.Show()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Takes a plain EventArgs, so it carries no key; whatever event raises it, it opens the same
    ''' lookup F1 would open for the sending box.
    ''' </summary>
    Private Sub OnBarcodeKeyDown(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender Is CodeBox Then
            AppSettings.LookupSource = "t1"
            My.Forms.ItemLookupForm.ShowDialog()
        ElseIf sender Is OwnerTextBox Then
            AppSettings.LookupSource = "t2"
            My.Forms.ItemLookupForm.ShowDialog()
        ElseIf sender Is AmountTextBox Then
            AppSettings.LookupSource = "t3"
            My.Forms.ItemLookupForm.ShowDialog()
        ElseIf sender Is CodeTextBox Then
            AppSettings.LookupSource = "t8"
            My.Forms.ItemLookupForm.ShowDialog()
        ElseIf sender Is DiscountBox Then
            AppSettings.LookupFilter = "t5"
            My.Forms.LookupForm.ShowDialog()
        ElseIf sender Is NameBox Then
            AppSettings.LookupFilter = "t9"
            My.Forms.LookupForm.ShowDialog()
        ElseIf sender Is GroupTextBox Then
            AppSettings.LookupFilter = "t10"
            My.Forms.GroupLookupForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Acts only for GroupTextBox; any other sender is ignored.
    ''' </summary>
    Private Sub OnBarcodeTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender Is GroupTextBox Then
            AppSettings.LookupFilter = "t10"
            My.Forms.GroupLookupForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Handles Enter, then for letters and digits opens the lookup for the sending box, after
    ''' storing the typed character in AppSettings.FirstKeyChar so it is set before the dialog
    ''' opens.
    ''' </summary>
    Private Sub OnCodeKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' Enter moves focus on only when the box holds some text. Text of only spaces passes the
        ' first test and then trims to empty, so it is replaced with 1; for example three spaces
        ' become 1, while an empty box keeps focus and gets no default.
        If e.KeyChar = ChrW(13) And sender.Text <> "" Then
            If Trim(CStr(sender.Text)) = "" Then
                sender.Text = "1"
            End If
            ' SendKeys queues a Tab press, which moves focus to the next control in tab order once
            ' this handler returns.
            SendKeys.Send("{TAB}")
        End If

        ' The three ranges are ASCII A to Z, a to z and 0 to 9, so Enter, Backspace, spaces and
        ' punctuation skip the lookup. For example typing 7 gives code 55, inside 48 to 57, so the
        ' lookup opens.
        If (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Or (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then

            AppSettings.FirstKeyChar = CStr(e.KeyChar)

            If sender Is CodeBox Then
                AppSettings.LookupSource = "t1"
                My.Forms.ItemLookupForm.ShowDialog()
            ElseIf sender Is OwnerTextBox Then
                AppSettings.LookupSource = "t2"
                My.Forms.ItemLookupForm.ShowDialog()
            ElseIf sender Is AmountTextBox Then
                AppSettings.LookupSource = "t3"
                My.Forms.ItemLookupForm.ShowDialog()
            ElseIf sender Is CodeTextBox Then
                AppSettings.LookupSource = "t8"
                My.Forms.ItemLookupForm.ShowDialog()
            ElseIf sender Is DiscountBox Then
                AppSettings.LookupFilter = "t5"
                My.Forms.LookupForm.ShowDialog()
            ElseIf sender Is NameBox Then
                AppSettings.LookupFilter = "t9"
                My.Forms.LookupForm.ShowDialog()
            ElseIf sender Is GroupTextBox Then
                AppSettings.LookupFilter = "t10"
                My.Forms.GroupLookupForm.ShowDialog()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same dispatch as OnBarcodeKeyDown but with no GroupTextBox branch, so an event from that box
    ''' opens nothing.
    ''' </summary>
    Private Sub OnPriceKeyPress(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender Is CodeBox Then
            AppSettings.LookupSource = "t1"
            My.Forms.ItemLookupForm.ShowDialog()
        ElseIf sender Is OwnerTextBox Then
            AppSettings.LookupSource = "t2"
            My.Forms.ItemLookupForm.ShowDialog()
        ElseIf sender Is AmountTextBox Then
            AppSettings.LookupSource = "t3"
            My.Forms.ItemLookupForm.ShowDialog()
        ElseIf sender Is CodeTextBox Then
            AppSettings.LookupSource = "t8"
            My.Forms.ItemLookupForm.ShowDialog()
        ElseIf sender Is DiscountBox Then
            AppSettings.LookupFilter = "t5"
            My.Forms.LookupForm.ShowDialog()
        ElseIf sender Is NameBox Then
            AppSettings.LookupFilter = "t9"
            My.Forms.LookupForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Loads one saved document matching the ContactTextBox text and the current session id, fills
    ''' the header controls from its first row, then fills DetailGrid from skla_now rows whose
    ''' handle2 equals that row's qr_pdf. If nothing matches, _countLabel gets the fixed not-found
    ''' text that OnSearchEnterPressed compares against, and the other controls keep their earlier
    ''' values.
    ''' </summary>
    Public Sub LoadResults()

        Dim ds1 As DataSet = New DataSet
        ' The typed text is trimmed and its single quotes are doubled so it stays inside the
        ' quoted literal; for example ab'c becomes ab''c.
        _sqlText = "select * from skla_now_vrit where q1='" & Trim(ContactTextBox.Text).Replace("'", "''") & "' and q2='" & AppSettings.SessionId & "'"
        DataAdapter.FillDataSet(_sqlText, ds1)
        ' Only the first row is read when several rows match.
        Dim rowCount As Integer = ds1.Tables(0).Rows.Count
        If rowCount = 0 Then
            _countLabel.Text = "Malumot toxpilmadi !"
            MsgBox(".", MsgBoxStyle.Information)
        ElseIf rowCount > 0 Then
            ' _countLabel keeps qr_pdf because the detail query below reads its key back from this
            ' label.
            _countLabel.Text = CStr(ds1.Tables(0).Rows(0)("qr_pdf"))
            DatePicker2.Value = CDate(ds1.Tables(0).Rows(0)("now"))
            DescriptionLabel2.Text = CStr(ds1.Tables(0).Rows(0)("whe"))
            NotesLabel.Text = CStr(ds1.Tables(0).Rows(0)("hmm"))
            GroupTextBox.Text = CStr(ds1.Tables(0).Rows(0)("sim"))
            BalanceLabel.Text = CStr(ds1.Tables(0).Rows(0)("da"))
            StockBox.Text = CStr(ds1.Tables(0).Rows(0)("id"))
            CodeLabel.Text = CStr(ds1.Tables(0).Rows(0)("sr"))
            CodeBox.Text = CStr(ds1.Tables(0).Rows(0)("id2"))
            CreatedLabel.Text = CStr(ds1.Tables(0).Rows(0)("dr"))
            AmountTextBox.Text = CStr(ds1.Tables(0).Rows(0)("qr_png"))
            CategoryLabel.Text = CStr(ds1.Tables(0).Rows(0)("den"))
            OwnerTextBox.Text = CStr(ds1.Tables(0).Rows(0)("pr"))
            TotalLabel.Text = CStr(ds1.Tables(0).Rows(0)("ctime"))
            CodeTextBox.Text = CStr(ds1.Tables(0).Rows(0)("kpl"))
            NameBox.Text = CStr(ds1.Tables(0).Rows(0)("summ"))
            DiscountBox.Text = CStr(ds1.Tables(0).Rows(0)("anvani"))
            DescriptionTextBox.Text = CStr(ds1.Tables(0).Rows(0)("q1"))
            TotalBox.Text = CStr(ds1.Tables(0).Rows(0)("q2"))

            Dim ds2 As DataSet = New DataSet
            ' Val reads the leading number of the label text, so a label of 42 gives handle2=42,
            ' and text with no leading number gives 0.
            _sqlText = "select * from skla_now where handle2=" & Val(_countLabel.Text)
            DataAdapter.FillDataSet(_sqlText, ds2)
            ' The earlier record's detail values are cleared first, so rows beyond ds2's count do
            ' not keep them.
            For Each gridRow As DataGridViewRow In DetailGrid.Rows
                ' The grid's new-row placeholder is skipped; cells Column1 to Column16 of every
                ' committed row are cleared by name.
                If Not gridRow.IsNewRow Then
                    For k As Integer = 1 To 16
                        gridRow.Cells("Column" & k).Value = Nothing
                    Next
                End If
            Next
            ' Result row i goes into grid row i, so the grid must already hold at least as many
            ' rows as the query returns; no rows are added here.
            For i As Integer = 0 To ds2.Tables(0).Rows.Count - 1
                ' Most cells take a fieldN column, but Column2 takes qr_pdf, and Column6 and
                ' Column12 take source columns named like the cell.
                DetailGrid.Rows(i).Cells("Column1").Value = ds2.Tables(0).Rows(i)("field1")
                DetailGrid.Rows(i).Cells("Column2").Value = ds2.Tables(0).Rows(i)("qr_pdf")
                DetailGrid.Rows(i).Cells("Column3").Value = ds2.Tables(0).Rows(i)("field3")
                DetailGrid.Rows(i).Cells("Column4").Value = ds2.Tables(0).Rows(i)("field4")
                DetailGrid.Rows(i).Cells("Column5").Value = ds2.Tables(0).Rows(i)("field5")
                DetailGrid.Rows(i).Cells("Column6").Value = ds2.Tables(0).Rows(i)("Column6")
                DetailGrid.Rows(i).Cells("Column7").Value = ds2.Tables(0).Rows(i)("field7")
                DetailGrid.Rows(i).Cells("Column8").Value = ds2.Tables(0).Rows(i)("field8")
                DetailGrid.Rows(i).Cells("Column9").Value = ds2.Tables(0).Rows(i)("field9")
                DetailGrid.Rows(i).Cells("Column10").Value = ds2.Tables(0).Rows(i)("field10")
                DetailGrid.Rows(i).Cells("Column11").Value = ds2.Tables(0).Rows(i)("field11")
                DetailGrid.Rows(i).Cells("Column12").Value = ds2.Tables(0).Rows(i)("Column12")
                DetailGrid.Rows(i).Cells("Column13").Value = ds2.Tables(0).Rows(i)("field13")
                DetailGrid.Rows(i).Cells("Column14").Value = ds2.Tables(0).Rows(i)("field14")
                DetailGrid.Rows(i).Cells("Column15").Value = ds2.Tables(0).Rows(i)("field15")
                DetailGrid.Rows(i).Cells("Column16").Value = ds2.Tables(0).Rows(i)("field16")
            Next
        End If

        ' Both totals are recalculated whether or not a document was found, after the grid has
        ' been refilled.
        UpdateFirstTotals()
        UpdateSecondTotals()
    End Sub

    ''' <summary>
    ''' Enter moves on only when the search text parses to a nonzero number: the Long from CLng is
    ''' combined with the Boolean by And, and a nonzero result counts as True. For example 15 moves
    ''' focus, while 0 or empty text keeps it.
    ''' </summary>
    Private Sub OnSearchKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = ChrW(13) And CLng(Val(SearchTextBox.Text)) Then
            SendKeys.Send("{TAB}")
        End If

        ' Every key other than Backspace must pass AppSettings.IsDigitKey or it is replaced by
        ' character 0, so the box does not receive it; Enter also meets this test after its Tab is
        ' queued.
        If Not e.KeyChar = ChrW(8) Then
            If Not AppSettings.IsDigitKey(Asc(e.KeyChar)) Then
                e.KeyChar = ChrW(0)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Enter only queues a Tab; all other keys reach the box unchanged.
    ''' </summary>
    Private Sub OnNotesKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Focus moves on only when LoadResults did not leave its not-found text in _countLabel, so the
    ''' two string literals must stay identical or focus also moves after a failed search.
    ''' </summary>
    Private Sub OnSearchEnterPressed(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            LoadResults()
            If _countLabel.Text <> "Malumot toxpilmadi !" Then
                SendKeys.Send("{TAB}")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts Backspace, keys that pass AppSettings.IsDigitKey, and one decimal point.
    ''' _decimalPointEntered is shared by every box this handler serves, so it is reset from the
    ''' current box's text before each point is judged.
    ''' </summary>
    Private Sub OnQuantityKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            ' An empty or blank box becomes 0 before Tab is queued; for example three spaces
            ' become 0.
            If Trim(CStr(sender.Text)) = "" Then
                sender.Text = "0"
            End If
            SendKeys.Send("{TAB}")
        End If

        If e.KeyChar = ChrW(8) Then
            Exit Sub
        End If

        ' Resetting the flag when the text has no point lets a point be typed again after an
        ' earlier one was deleted.
        If Not sender.Text.Contains(".") Then
            _decimalPointEntered = False
        End If

        ' The first point is kept as typed; a later point, with the flag already set, goes on to
        ' the IsDigitKey test instead.
        If e.KeyChar = "."c And _decimalPointEntered = False Then
            _decimalPointEntered = True
            Exit Sub
        End If
        If Not AppSettings.IsDigitKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If

        If Not AppSettings.IsDigitKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Prints document handle with the template named by reportFile, using the number in
    ''' CategoryLabel as the second key. A name containing .mrt goes to Stimulsoft, which runs its
    ''' own queries from conditions passed as variables; any other name goes to Crystal Reports, fed
    ''' with rows copied here from three queries into a TypedDataSet.
    ''' </summary>
    Public Sub PrintReport(ByVal handle As Integer, ByVal reportFile As String)
        Dim ds1, ds2, ds3 As DataSet
        Dim reportData As TypedDataSet
        Dim lastRow1, lastRow2, lastRow3 As Integer
        Dim crystalReport As ReportDocument
        Dim paramValues As ParameterValues
        Dim discreteValue As ParameterDiscreteValue

        If reportFile.Contains(".mrt") Then
            Dim report As StiReport = New StiReport()
            ' The folder is found by cutting the last nine characters off the startup path and
            ' appending Reports\ and the file name; for example a 30-character startup path keeps
            ' its first 21 characters.
            report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Reports\" & reportFile)
            ' Compile comes before the loop because the databases are read from CompiledReport;
            ' each is pointed at the application's connection string so the report queries the
            ' same database as the form.
            report.Compile()
            For Each db As StiSqlDatabase In report.CompiledReport.Dictionary.Databases
                db.ConnectionString = AppSettings.ConnectionString
            Next

            report("BD") = AppSettings.CompanyName
            ' Concatenating with an empty string turns the session id and handle into text for the
            ' report variables.
            report("session") = "" & AppSettings.SessionId
            report("handle") = "" & handle
            ' These hold, with a leading space, the conditions the Crystal path uses for
            ' skla_now_found and skla_now_vrit; for example label text 7 and handle 42 give "
            ' id2=7 and sr=42".
            report("handle1") = " id2=" & Val(CategoryLabel.Text) & " and sr=" & handle
            report("handle2") = " id=" & Val(CategoryLabel.Text) & " and sr=" & handle
            report.Render(False)
            report.Dictionary.Synchronize()
            ' The rendered report is shown in a new viewer window inside SessionInfo, and the
            ' method returns before the Crystal path.
            Dim viewerForm As ReportViewerForm = New ReportViewerForm("", Nothing, "", False)
            viewerForm.StiViewer.Report = report
            viewerForm.StiViewer.Refresh()
            viewerForm.MdiParent = My.Forms.SessionInfo
            viewerForm.Show()
            Exit Sub
        End If

        ds1 = New DataSet
        ds2 = New DataSet
        ds3 = New DataSet
        ' All three queries key on handle as sr; the second and third also use the CategoryLabel
        ' number, as id2 and id.
        _sqlText = "select * from skla_now where sr=" & handle
        DataAdapter.FillDataSet(_sqlText, ds1)
        _sqlText = "select * from skla_now_found where id2=" & Val(CategoryLabel.Text) & " and sr=" & handle
        DataAdapter.FillDataSet(_sqlText, ds2)
        _sqlText = "select * from skla_now_vrit where id=" & Val(CategoryLabel.Text) & " and sr=" & handle
        DataAdapter.FillDataSet(_sqlText, ds3)
        reportData = New TypedDataSet

        ' Rows are copied cell by cell by position, so source columns must line up in order with
        ' DataTable1's and not outnumber them. An empty result gives lastRow1 of -1 and the loop
        ' does not run.
        lastRow1 = ds1.Tables(0).Rows.Count - 1
        For i As Integer = 0 To lastRow1
            reportData.Tables("DataTable1").Rows.Add()
            For j As Integer = 0 To ds1.Tables(0).Columns.Count - 1
                ' DataTable1 and datatable1 reach the same table because a DataSet's name lookup
                ' falls back to a case-insensitive match.
                reportData.Tables("datatable1").Rows(i)(j) = ds1.Tables(0).Rows(i)(j)
            Next
        Next

        lastRow2 = ds2.Tables(0).Rows.Count - 1
        For i As Integer = 0 To lastRow2
            reportData.Tables("DataTable2").Rows.Add()
            For j As Integer = 0 To ds2.Tables(0).Columns.Count - 1
                reportData.Tables("datatable2").Rows(i)(j) = ds2.Tables(0).Rows(i)(j)
            Next
        Next

        lastRow3 = ds3.Tables(0).Rows.Count - 1
        For i As Integer = 0 To lastRow3
            reportData.Tables("DataTable3").Rows.Add()
            For j As Integer = 0 To ds3.Tables(0).Columns.Count - 1
                reportData.Tables("DataTable3").Rows(i)(j) = ds3.Tables(0).Rows(i)(j)
            Next
        Next

        ' The report takes the filled TypedDataSet as its data source, and its CompanyName
        ' parameter is set to one discrete value after the current values are cleared.
        crystalReport = New ReportDocument
        crystalReport.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "reports\" & reportFile)
        crystalReport.SetDataSource(reportData)
        paramValues = New ParameterValues
        discreteValue = New ParameterDiscreteValue
        discreteValue.Value = AppSettings.CompanyName
        ' The template must define a parameter named CompanyName.
        Dim paramField As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields("CompanyName")
        paramValues = paramField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        paramField.ApplyCurrentValues(paramValues)
        ' ReportConfig is the My.Forms default instance, so each print reuses the same viewer
        ' window and replaces the report it showed before.
        My.Forms.ReportConfig.CrystalViewer.ReportSource = crystalReport
        My.Forms.ReportConfig.CrystalViewer.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' Works like PrintReport but takes its second key from TotalLabel. Any name containing mrt
    ''' anywhere takes the Stimulsoft path, not only .mrt, so a name such as summrt.rpt would go
    ''' there too.
    ''' </summary>
    Public Sub PrintSummaryReport(ByVal handle As Integer, ByVal reportFile As String)
        Dim ds1, ds2, ds3 As DataSet
        Dim reportData As TypedDataSet
        Dim lastRow1, lastRow2, lastRow3 As Integer
        Dim crystalReport As ReportDocument
        Dim paramValues As ParameterValues
        Dim discreteValue As ParameterDiscreteValue

        If reportFile.Contains("mrt") Then
            Dim report As StiReport = New StiReport()
            report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Reports\" & reportFile)
            report.Compile()
            For Each db As StiSqlDatabase In report.CompiledReport.Dictionary.Databases
                db.ConnectionString = AppSettings.ConnectionString
            Next

            report("BD") = AppSettings.CompanyName
            report("session") = "" & AppSettings.SessionId
            report("handle") = "" & handle
            ' For example TotalLabel text 12 and handle 5 give " id2=12 and sr=5".
            report("handle1") = " id2=" & Val(TotalLabel.Text) & " and sr=" & handle
            report("handle2") = " id=" & Val(TotalLabel.Text) & " and sr=" & handle
            report.Render(False)
            report.Dictionary.Synchronize()
            Dim viewerForm As ReportViewerForm = New ReportViewerForm("", Nothing, "", False)
            viewerForm.StiViewer.Report = report
            viewerForm.StiViewer.Refresh()
            viewerForm.MdiParent = My.Forms.SessionInfo
            viewerForm.Show()
            Exit Sub
        End If

        ds1 = New DataSet
        ds2 = New DataSet
        ds3 = New DataSet
        _sqlText = "select * from skla_now where sr=" & handle
        DataAdapter.FillDataSet(_sqlText, ds1)
        _sqlText = "select * from skla_now_found where id2=" & Val(TotalLabel.Text) & " and sr=" & handle
        DataAdapter.FillDataSet(_sqlText, ds2)
        _sqlText = "select * from skla_now_vrit where id=" & Val(TotalLabel.Text) & " and sr=" & handle
        DataAdapter.FillDataSet(_sqlText, ds3)
        reportData = New TypedDataSet

        ' As in PrintReport, columns are copied by position, and an empty result gives -1 so
        ' nothing is added.
        lastRow1 = ds1.Tables(0).Rows.Count - 1
        For i As Integer = 0 To lastRow1
            reportData.Tables("DataTable1").Rows.Add()
            For j As Integer = 0 To ds1.Tables(0).Columns.Count - 1
                reportData.Tables("dataTable1").Rows(i)(j) = ds1.Tables(0).Rows(i)(j)
            Next
        Next

        lastRow2 = ds2.Tables(0).Rows.Count - 1
        For i As Integer = 0 To lastRow2
            reportData.Tables("DataTable2").Rows.Add()
            For j As Integer = 0 To ds2.Tables(0).Columns.Count - 1
                reportData.Tables("DataTable2").Rows(i)(j) = ds2.Tables(0).Rows(i)(j)
            Next
        Next

        lastRow3 = ds3.Tables(0).Rows.Count - 1
        For i As Integer = 0 To lastRow3
            reportData.Tables("DataTable3").Rows.Add()
            For j As Integer = 0 To ds3.Tables(0).Columns.Count - 1
                reportData.Tables("datatable3").Rows(i)(j) = ds3.Tables(0).Rows(i)(j)
            Next
        Next

        crystalReport = New ReportDocument
        crystalReport.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Reports\" & reportFile)
        crystalReport.SetDataSource(reportData)
        paramValues = New ParameterValues
        discreteValue = New ParameterDiscreteValue
        discreteValue.Value = AppSettings.CompanyName
        Dim paramField As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields("CompanyName")
        paramValues = paramField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        paramField.ApplyCurrentValues(paramValues)
        My.Forms.ReportConfig.CrystalViewer.ReportSource = crystalReport
        My.Forms.ReportConfig.CrystalViewer.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub
End Class

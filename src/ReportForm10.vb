' Form that lets the user choose a report type and a filter option from two grids, switches which
' filter controls are usable, fills combo boxes from database queries and writes paged fixed-width
' text to a file opened by number. InitializeColumns seeds ResultGrid with report types.
' UpdateFieldVisibility reads the current ResultGrid row, sets the control states and lists that
' type's filter options in DetailGrid. UpdateFilterVisibility then refines the same controls for
' the current DetailGrid row. WriteReportBody walks ReportGrid and prints an opening line, detail
' lines, and a totals and balance block, calling WriteHeaderSection each time a page fills.
' _dataAccess and _commandText are shared by the combo fillers and the option check, and each of
' them assigns _commandText before running it.
Partial Public Class ReportForm10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One DataAccess3 instance serves the whole form: BindComboData, FillComboValues and the
    ''' Report Type 15 branch of UpdateFieldVisibility all run their commands through it.
    ''' </summary>
    Private _dataAccess As DataAccess3 = New DataAccess3
    ''' <summary>
    ''' Holds only the most recent command text; every method that uses it assigns it just before
    ''' running it, so no value carries over from one call to the next.
    ''' </summary>
    Private _commandText As String
    ''' <summary>
    ''' ResultGrid supplies the report type that UpdateFieldVisibility reads, and DetailGrid is
    ''' refilled there with the filter options whose current row UpdateFilterVisibility reads.
    ''' </summary>
    Friend ResultGrid As System.Windows.Forms.DataGridView
    Friend DetailGrid As System.Windows.Forms.DataGridView
    Friend OptionsPanel As System.Windows.Forms.Panel
    Friend StartDatePicker As System.Windows.Forms.DateTimePicker
    Friend EndDatePicker As System.Windows.Forms.DateTimePicker
    Friend FilterLabel2 As System.Windows.Forms.Label
    Friend FilterCombo2 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' ReportGrid is the only data source for WriteReportBody; its first row, its last row and the
    ''' rows between them are printed by different rules.
    ''' </summary>
    Friend ReportGrid As System.Windows.Forms.DataGridView
    Friend ValueLabel As System.Windows.Forms.Label
    Friend ValueCombo As System.Windows.Forms.ComboBox
    Friend FirstTextBox As System.Windows.Forms.TextBox
    Friend FirstLabel As System.Windows.Forms.Label
    Friend SecondTextBox As System.Windows.Forms.TextBox
    Friend SecondLabel As System.Windows.Forms.Label
    ' The controls the Designer creates and nothing declared.
    Friend _summaryGrid As System.Windows.Forms.DataGridView
    Friend _searchButton, _exportButton, _clearButton As System.Windows.Forms.Button
    Friend _typeLabel, _toLabel, _statusLabel, _searchLabel, _fromLabel As System.Windows.Forms.Label
    Friend _optionCombo As System.Windows.Forms.ComboBox
    Friend _archiveSelectColumn, _archiveFlagColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend _resultsIdColumn, _resultsNameColumn, _archiveCodeColumn, _archiveTitleColumn, _archiveDateColumn, _archiveOwnerColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _summaryColumn1, _summaryColumn2, _summaryColumn3, _summaryColumn4, _summaryColumn5, _summaryColumn6, _summaryColumn7, _summaryColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _summaryColumn9, _summaryColumn10, _summaryColumn11, _summaryColumn12, _summaryColumn13, _summaryColumn14, _summaryColumn15, _summaryColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend _summaryColumn17, _summaryColumn18, _summaryColumn19, _summaryColumn20, _summaryColumn21, _summaryColumn22, _summaryColumn23, _summaryColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Private _exportDataSet As DataSet = CreateDataSet(), _lookupDataSet As DataSet = CreateDataSet()
    ' The number formats of the printed statements.
    Private sDFormat As String = "0.00", sDFormatx As String = "0.00", sDFormatxx As String = "0.00"

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent, so the Designer's controls already exist when it is
        ' called with this form.
        CreateDeclaredControls(Me)
        ' The Load handler is attached last, so OnFormLoad runs when Load is raised, after
        ' construction has finished.
        AddHandler Load, AddressOf OnFormLoad
    End Sub

    ''' <summary>
    ''' Rebuilds ResultGrid with the labels Report Type 1 to 6 in the first cell. Clearing first
    ''' stops repeated calls from stacking extra copies, and after each Add the label goes on the
    ''' row at index Rows.Count - 1.
    ''' </summary>
    Public Sub InitializeColumns()
        ResultGrid.Rows.Clear()
        ResultGrid.Rows.Add()
        ResultGrid.Rows(ResultGrid.Rows.Count - 1).Cells(0).Value = "Report Type 1"
        ResultGrid.Rows.Add()
        ResultGrid.Rows(ResultGrid.Rows.Count - 1).Cells(0).Value = "Report Type 2"
        ResultGrid.Rows.Add()
        ResultGrid.Rows(ResultGrid.Rows.Count - 1).Cells(0).Value = "Report Type 3"
        ResultGrid.Rows.Add()
        ResultGrid.Rows(ResultGrid.Rows.Count - 1).Cells(0).Value = "Report Type 4"
        ResultGrid.Rows.Add()
        ResultGrid.Rows(ResultGrid.Rows.Count - 1).Cells(0).Value = "Report Type 5"
        ResultGrid.Rows.Add()
        ResultGrid.Rows(ResultGrid.Rows.Count - 1).Cells(0).Value = "Report Type 6"
    End Sub

    ''' <summary>
    ''' Binds combo to the first result table of commandText. Column 0 becomes ValueMember and
    ''' column 1 becomes DisplayMember, so the query must return at least two columns or Columns(1)
    ''' throws. The table's DefaultView is bound, so the combo follows that view's sort and filter.
    ''' </summary>
    Public Sub BindComboData(ByVal combo As ComboBox, ByVal commandText As String)
        Dim ds As DataSet = CreateDataSet()
        ds.Clear()
        _commandText = commandText
        ' The result is read back from ds.Tables(0); if no table comes back, that index throws on
        ' the next line.
        _dataAccess.FillDataSet(_commandText, ds)
        combo.DataSource = ds.Tables(0).DefaultView
        combo.ValueMember = ds.Tables(0).Columns(0).ToString()
        combo.DisplayMember = ds.Tables(0).Columns(1).ToString()
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' Copies text into the Items list instead of binding it. "All" goes first, then column 1 of
    ''' each row, so result row i lands at item index i + 1. Items are appended without clearing, so
    ''' a second call adds another "All" and repeats every value.
    ''' </summary>
    Public Sub FillComboValues(ByVal combo As ComboBox, ByVal commandText As String)
        Dim ds As DataSet = CreateDataSet()
        ds.Clear()
        _commandText = commandText
        _dataAccess.FillDataSet(_commandText, ds)
        combo.Items.Add("All")
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            combo.Items.Add(ds.Tables(0).Rows(i)(1))
        Next
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' Reacts to the current ResultGrid row. DetailGrid is emptied first, then each branch sets the
    ''' same ten controls and adds that type's filter options. A value that matches no branch leaves
    ''' DetailGrid empty and the controls unchanged. ResultGrid must have a current row, because
    ''' CurrentRow is dereferenced.
    ''' </summary>
    Public Sub UpdateFieldVisibility()
        DetailGrid.Rows.Clear()
        ' The cell is found by the column name ReportType, not by index, and is kept as Object for
        ' the string comparisons that follow.
        Dim reportType As Object = ResultGrid.CurrentRow.Cells("ReportType").Value
        If reportType = "Report Type 1" Then
            FilterCombo2.Enabled = False
            FilterLabel2.Enabled = False
            ValueCombo.Enabled = False
            ValueLabel.Enabled = False
            FirstLabel.Enabled = False
            SecondLabel.Enabled = False
            FirstTextBox.Enabled = False
            SecondTextBox.Enabled = False
            OptionsPanel.Enabled = False
            DetailGrid.Enabled = True
            DetailGrid.Rows.Add()
            DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells(0).Value = "Filter Option 1"
        ElseIf reportType = "Report Type 7" Then
            FilterCombo2.Enabled = True
            FilterLabel2.Enabled = True
            ValueCombo.Enabled = False
            ValueLabel.Enabled = False
            FirstLabel.Enabled = False
            SecondLabel.Enabled = False
            FirstTextBox.Enabled = False
            SecondTextBox.Enabled = False
            OptionsPanel.Enabled = False
            DetailGrid.Enabled = True
            DetailGrid.Rows.Add()
            DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells(0).Value = "Filter Option 2"
            DetailGrid.Rows.Add()
            DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells(0).Value = "Filter Option 3"
        ElseIf reportType = "Report Type 8" Then
            DetailGrid.Enabled = True
            FilterCombo2.Enabled = False
            FilterLabel2.Enabled = False
            ValueCombo.Enabled = False
            ValueLabel.Enabled = False
            FirstLabel.Enabled = False
            SecondLabel.Enabled = False
            FirstTextBox.Enabled = False
            SecondTextBox.Enabled = False
            OptionsPanel.Enabled = False
            DetailGrid.Rows.Add()
            DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells(0).Value = "Filter Option 4"
            DetailGrid.Rows.Add()
            DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells(0).Value = "Filter Option 5"
        ElseIf reportType = "Report Type 9" Then
            FilterCombo2.Enabled = False
            FilterLabel2.Enabled = False
            ValueCombo.Enabled = False
            ValueLabel.Enabled = False
            FirstLabel.Enabled = False
            SecondLabel.Enabled = False
            FirstTextBox.Enabled = False
            SecondTextBox.Enabled = False
            OptionsPanel.Enabled = False
            DetailGrid.Enabled = False
        ElseIf reportType = "Report Type 10" Then
            FilterCombo2.Enabled = False
            FilterLabel2.Enabled = False
            ValueCombo.Enabled = False
            ValueLabel.Enabled = False
            FirstLabel.Enabled = False
            SecondLabel.Enabled = False
            FirstTextBox.Enabled = False
            SecondTextBox.Enabled = False
            OptionsPanel.Enabled = False
            DetailGrid.Enabled = False
        ElseIf reportType = "Report Type 11" Then
            FilterCombo2.Enabled = False
            FilterLabel2.Enabled = False
            ValueCombo.Enabled = False
            ValueLabel.Enabled = False
            FirstLabel.Enabled = False
            SecondLabel.Enabled = False
            FirstTextBox.Enabled = False
            SecondTextBox.Enabled = False
            OptionsPanel.Enabled = False
            DetailGrid.Enabled = False
        ElseIf reportType = "Report Type 12" Then
            FilterCombo2.Enabled = False
            FilterLabel2.Enabled = False
            ValueCombo.Enabled = False
            ValueLabel.Enabled = False
            FirstLabel.Enabled = False
            SecondLabel.Enabled = False
            FirstTextBox.Enabled = False
            SecondTextBox.Enabled = False
            OptionsPanel.Enabled = False
            DetailGrid.Enabled = True
            DetailGrid.Rows.Add()
            DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells(0).Value = "Filter Option 6"
            DetailGrid.Rows.Add()
            DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells(0).Value = "Filter Option 7"
            DetailGrid.Rows.Add()
            DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells(0).Value = "Filter Option 8"
        ElseIf reportType = "Report Type 13" Then
            FilterCombo2.Enabled = False
            FilterLabel2.Enabled = False
            ValueCombo.Enabled = False
            ValueLabel.Enabled = False
            FirstLabel.Enabled = False
            SecondLabel.Enabled = False
            FirstTextBox.Enabled = False
            SecondTextBox.Enabled = False
            OptionsPanel.Enabled = False
            DetailGrid.Enabled = True
            DetailGrid.Rows.Add()
            DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells(0).Value = "Filter Option 9"
            DetailGrid.Rows.Add()
            ' Filter Option 7 is also listed under Report Type 12, so the two types share that
            ' label.
            DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells(0).Value = "Filter Option 7"
            DetailGrid.Rows.Add()
            DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells(0).Value = "Filter Option 10"
        ElseIf reportType = "Report Type 14" Then
            FilterCombo2.Enabled = False
            FilterLabel2.Enabled = False
            ValueCombo.Enabled = False
            ValueLabel.Enabled = False
            FirstLabel.Enabled = True
            SecondLabel.Enabled = True
            FirstTextBox.Enabled = True
            SecondTextBox.Enabled = True
            OptionsPanel.Enabled = False
            DetailGrid.Enabled = True
            DetailGrid.Rows.Add()
            DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells(0).Value = "Filter Option 11"
        ElseIf reportType = "Report Type 15" Then
            FilterCombo2.Enabled = False
            FilterLabel2.Enabled = False
            ValueCombo.Enabled = False
            ValueLabel.Enabled = False
            FirstLabel.Enabled = False
            SecondLabel.Enabled = False
            FirstTextBox.Enabled = False
            SecondTextBox.Enabled = False
            OptionsPanel.Enabled = False
            DetailGrid.Enabled = True
            ' The company id is joined into the command text as a string. Filter Option 12 is
            ' offered only when the procedure returns rows for that company.
            _commandText = "EXEC dbo.CheckReportOption @CompanyId = " & CStr(AppSettings.CompanyId) & ";"
            If _dataAccess.HasRows(_commandText) = True Then
                DetailGrid.Rows.Add()
                DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells(0).Value = "Filter Option 12"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refines the controls for the current DetailGrid row, read by the column name FilterType. It
    ''' runs after UpdateFieldVisibility has filled DetailGrid and overrides some of the states that
    ''' method set. A branch changes only the controls it names; for example, Filter Type 3 and 4
    ''' enable both combo pairs but leave OptionsPanel and the text boxes as they were. DetailGrid
    ''' must have a current row.
    ''' </summary>
    Public Sub UpdateFilterVisibility()
        Dim filterType As Object = DetailGrid.CurrentRow.Cells("FilterType").Value
        If filterType = "Filter Type 1" Then
            OptionsPanel.Enabled = False
            FilterCombo2.Enabled = False
            FilterLabel2.Enabled = False
            ValueCombo.Enabled = False
            ValueLabel.Enabled = False
        ElseIf filterType = "Filter Type 2" Then
            OptionsPanel.Enabled = True
            FilterCombo2.Enabled = False
            FilterLabel2.Enabled = False
            ValueCombo.Enabled = False
            ValueLabel.Enabled = False
        ElseIf filterType = "Filter Type 3" Then
            FilterCombo2.Enabled = True
            FilterLabel2.Enabled = True
            ValueCombo.Enabled = True
            ValueLabel.Enabled = True
        ElseIf filterType = "Filter Type 4" Then
            FilterCombo2.Enabled = True
            FilterLabel2.Enabled = True
            ValueCombo.Enabled = True
            ValueLabel.Enabled = True
        ElseIf filterType = "Filter Type 5" Then
            FilterCombo2.Enabled = False
            FilterLabel2.Enabled = False
            ValueCombo.Enabled = False
            ValueLabel.Enabled = False
            OptionsPanel.Enabled = False
            DetailGrid.Enabled = True
        Else
            ValueCombo.Enabled = False
            ValueLabel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Writes a seven-line page header: a control character, the company name cut to 80 characters,
    ''' the date range with the page number and today's date, another control character, and three
    ''' fixed heading lines. pageNumber is ByVal, so the increment here changes only the printed
    ''' number, and the caller must advance its own count. Called with 0, it prints Page: 1 with no
    ''' leading form feed. Called with 1, it first writes Chr(12) and then prints Page: 2.
    ''' </summary>
    Public Sub WriteHeaderSection(ByVal fileNumber As Integer, ByVal pageNumber As Integer)
        If pageNumber = 0 Then
            pageNumber = pageNumber + 1
            PrintLine(fileNumber, Chr(18))
            PrintLine(fileNumber, Space(3) & Strings.Left(AppSettings.CompanyName, 80))
            ' EndDatePicker's displayed text is printed before StartDatePicker's, with a dash
            ' between them.
            PrintLine(fileNumber, Space(3) & "Date: " & EndDatePicker.Text & " - " & StartDatePicker.Text & "  Page: " & CStr(pageNumber) & "  Printed: " & CStr(Today))
            PrintLine(fileNumber, Chr(15))
            PrintLine(fileNumber, Space(3) & "Header line 1")
            PrintLine(fileNumber, Space(3) & "Header line 2")
            PrintLine(fileNumber, Space(3) & "Header line 3")
        Else
            ' Chr(12) is the ASCII form feed. It ends the previous page and is written only for
            ' later pages, so the file never begins with one.
            PrintLine(fileNumber, Chr(12))
            pageNumber = pageNumber + 1
            PrintLine(fileNumber, Chr(18))
            PrintLine(fileNumber, Space(3) & Strings.Left(AppSettings.CompanyName, 80))
            PrintLine(fileNumber, Space(3) & "Date: " & EndDatePicker.Text & " - " & StartDatePicker.Text & "  Page: " & CStr(pageNumber) & "  Printed: " & CStr(Today))
            PrintLine(fileNumber, Chr(15))
            PrintLine(fileNumber, Space(3) & "Header line 1")
            PrintLine(fileNumber, Space(3) & "Header line 2")
            PrintLine(fileNumber, Space(3) & "Header line 3")
        End If
    End Sub

    ''' <summary>
    ''' Prints one item from ReportGrid to the open file fileNumber. Row 0 gives the opening line,
    ''' the last row gives the totals and balance, and each row between gives a detail line with
    ''' optional extra lines. After every PrintLine, lineCount is checked; once it passes 65, a new
    ''' header is written and lineCount resets to 7, the number of lines a header writes. itemNumber
    ''' and description appear only in the opening line.
    ''' </summary>
    Public Sub WriteReportBody(ByVal fileNumber As Integer, ByVal itemNumber As Integer, ByVal description As String)
        ' Starting at 66 makes the check below true, so a header always comes before the first
        ' line, and pageNumber 0 makes it print Page: 1.
        Dim lineCount As Integer = 66
        Dim pageNumber As Integer = 0
        If lineCount > 65 Then
            WriteHeaderSection(fileNumber, pageNumber)
            ' Repeats the increment that WriteHeaderSection made on its own copy, so the next
            ' header prints the following page: 0 prints Page 1, then 1 prints Page 2.
            pageNumber = pageNumber + 1
            lineCount = 7
        End If
        Dim lastIndex As Integer = ReportGrid.Rows.Count - 1
        ' These hold the opening amounts from row 0 when it is Type A. Otherwise they stay 0, and
        ' the totals print unreduced.
        Dim baseAmount1 As Double = 0
        Dim baseAmount2 As Double = 0
        For i As Integer = 0 To lastIndex
            ' Row 0 is tested before the last-row case, so a grid with one row prints only the
            ' opening section and never the totals.
            If i = 0 Then
                If ReportGrid.Rows(i).Cells("Column1").Value = "Type A" Then
                    ' With itemNumber 5 the text is "5." padded to 7, and a description longer
                    ' than 43 characters is cut to 43 before padding. Amounts use #,##0.00, so
                    ' 1234.5 prints as 1,234.50, and CDbl throws if a cell is not numeric.
                    PrintLine(fileNumber, Space(3) & "No. " & AppSettings.PadText(CStr(itemNumber) & ".", 7, True) & AppSettings.PadText(Strings.Left(description, 43), 43, False) & Space(5) & "Opening: " & AppSettings.PadText(Format(CDbl(ReportGrid.Rows(i).Cells("Column2").Value), "#,##0.00"), 12, True) & "  " & AppSettings.PadText(Format(CDbl(ReportGrid.Rows(i).Cells("Column3").Value), "#,##0.00"), 12, True) & " ")
                    baseAmount1 = CDbl(ReportGrid.Rows(i).Cells("Column4").Value)
                    baseAmount2 = CDbl(ReportGrid.Rows(i).Cells("Column5").Value)
                    lineCount = lineCount + 1
                    If lineCount > 65 Then
                        WriteHeaderSection(fileNumber, pageNumber)
                        pageNumber = pageNumber + 1
                        lineCount = 7
                    End If
                Else
                    ' Without a Type A row, the opening line has a blank first amount and a dash
                    ' as the second, and row 0 is then printed as an ordinary detail line below
                    ' it.
                    PrintLine(fileNumber, Space(3) & "No. " & AppSettings.PadText(CStr(itemNumber) & ".", 7, True) & AppSettings.PadText(Strings.Left(description, 43), 43, False) & Space(5) & "Opening: " & AppSettings.PadText("", 12, True) & "  " & AppSettings.PadText("-", 12, True) & " ")
                    lineCount = lineCount + 1
                    If lineCount > 65 Then
                        WriteHeaderSection(fileNumber, pageNumber)
                        pageNumber = pageNumber + 1
                        lineCount = 7
                    End If
                    PrintLine(fileNumber, Space(3) & AppSettings.PadText(CStr(ReportGrid.Rows(i).Cells("Column6").Value), 10, False) & " " & AppSettings.PadText(Strings.Left(CStr(ReportGrid.Rows(i).Cells("Column7").Value), 10), 10, False) & " " & AppSettings.PadText(Strings.Left(CStr(ReportGrid.Rows(i).Cells("Column8").Value), 40), 40, False) & " " & AppSettings.PadText(Format(CDbl(ReportGrid.Rows(i).Cells("Column4").Value), "#,##0.00"), 13, True) & " " & AppSettings.PadText(Format(CDbl(ReportGrid.Rows(i).Cells("Column3").Value), "#,##0.00"), 13, True) & " " & AppSettings.PadText(Strings.Left(CStr(ReportGrid.Rows(i).Cells("Column9").Value), 20), 20, False) & " " & AppSettings.PadText(CStr(ReportGrid.Rows(i).Cells("Column10").Value), 16, True))
                    lineCount = lineCount + 1
                    If lineCount > 65 Then
                        WriteHeaderSection(fileNumber, pageNumber)
                        pageNumber = pageNumber + 1
                        lineCount = 7
                    End If
                    ' The note line prints when Column11 is non-blank after trimming and shows
                    ' Column12's text cut to 70 characters. ToString needs the cell Value to be
                    ' non-null.
                    If Len(Trim(ReportGrid.Rows(i).Cells("Column11").Value.ToString())) > 0 Then
                        PrintLine(fileNumber, Space(3) & Space(10) & "Note: " & Space(10) & " " & AppSettings.PadText(Strings.Left(CStr(ReportGrid.Rows(i).Cells("Column12").Value), 70), 70, False))
                        lineCount = lineCount + 1
                        If lineCount > 65 Then
                            WriteHeaderSection(fileNumber, pageNumber)
                            pageNumber = pageNumber + 1
                            lineCount = 7
                        End If
                    End If
                    If Len(Trim(ReportGrid.Rows(i).Cells("Column13").Value.ToString())) > 0 Then
                        PrintLine(fileNumber, Space(3) & Space(10) & "Remark: " & Space(10) & " " & AppSettings.PadText(Strings.Left(CStr(ReportGrid.Rows(i).Cells("Column14").Value), 70), 70, False))
                        lineCount = lineCount + 1
                        If lineCount > 65 Then
                            WriteHeaderSection(fileNumber, pageNumber)
                            pageNumber = pageNumber + 1
                            lineCount = 7
                        End If
                    End If
                    ' A blank separator line follows only when Column11 and Column15 are both
                    ' blank after trimming.
                    If Len(Trim(ReportGrid.Rows(i).Cells("Column11").Value.ToString())) = 0 And Len(Trim(ReportGrid.Rows(i).Cells("Column15").Value.ToString())) = 0 Then
                        PrintLine(fileNumber, "")
                        lineCount = lineCount + 1
                        If lineCount > 65 Then
                            WriteHeaderSection(fileNumber, pageNumber)
                            pageNumber = pageNumber + 1
                            lineCount = 7
                        End If
                    End If
                End If
            ElseIf i = ReportGrid.Rows.Count - 1 Then
                ' For the last row, Column16 and Column17 are reduced by the opening amounts from
                ' row 0. For example, Column16 = 1500 with baseAmount1 = 200 prints 1,300.00.
                PrintLine(fileNumber, Space(3) & "Total")
                lineCount = lineCount + 1
                If lineCount > 65 Then
                    WriteHeaderSection(fileNumber, pageNumber)
                    pageNumber = pageNumber + 1
                    lineCount = 7
                End If
                PrintLine(fileNumber, Space(3) & AppSettings.PadText("", 10, False) & " " & AppSettings.PadText("", 10, False) & " " & AppSettings.PadText("", 40, False) & " " & AppSettings.PadText(Format(CDbl(ReportGrid.Rows(i).Cells("Column16").Value) - baseAmount1, "#,##0.00"), 13, True) & " " & AppSettings.PadText(Format(CDbl(ReportGrid.Rows(i).Cells("Column17").Value) - baseAmount2, "#,##0.00"), 13, True) & " " & AppSettings.PadText("", 20, False) & " " & AppSettings.PadText("", 16, True))
                lineCount = lineCount + 1
                If lineCount > 65 Then
                    WriteHeaderSection(fileNumber, pageNumber)
                    pageNumber = pageNumber + 1
                    lineCount = 7
                End If
                ' The last two characters of Column18 choose the balance layout. 01 puts Column19
                ' in the first amount slot and 02 puts it in the second. Any other suffix,
                ' including a value shorter than two characters, puts Column20 in the second slot.
                Dim suffixCode As String = Strings.Right(CStr(ReportGrid.Rows(i).Cells("Column18").Value), 2)
                Select Case suffixCode
                    Case "01"
                        PrintLine(fileNumber, Space(3) & AppSettings.PadText("", 50, False) & Space(5) & "Balance: " & AppSettings.PadText(CStr(ReportGrid.Rows(i).Cells("Column19").Value), 15, True) & "  " & AppSettings.PadText("", 12, True) & " ")
                        lineCount = lineCount + 1
                        If lineCount > 65 Then
                            WriteHeaderSection(fileNumber, pageNumber)
                            pageNumber = pageNumber + 1
                            lineCount = 7
                        End If
                    Case "02"
                        PrintLine(fileNumber, Space(3) & AppSettings.PadText("", 50, False) & Space(5) & "Balance: " & AppSettings.PadText("", 12, True) & "  " & AppSettings.PadText(CStr(ReportGrid.Rows(i).Cells("Column19").Value), 15, True) & " ")
                        lineCount = lineCount + 1
                        If lineCount > 65 Then
                            WriteHeaderSection(fileNumber, pageNumber)
                            pageNumber = pageNumber + 1
                            lineCount = 7
                        End If
                    Case Else
                        PrintLine(fileNumber, Space(3) & AppSettings.PadText("", 50, False) & Space(5) & "Balance: " & AppSettings.PadText("", 12, True) & "  " & AppSettings.PadText(CStr(ReportGrid.Rows(i).Cells("Column20").Value), 15, True) & " ")
                        lineCount = lineCount + 1
                        If lineCount > 65 Then
                            WriteHeaderSection(fileNumber, pageNumber)
                            pageNumber = pageNumber + 1
                            lineCount = 7
                        End If
                End Select
            Else
                ' Middle rows use their own set of columns. Column17 is the second amount, as in
                ' the totals line, and Column18 fills the last 16-character field.
                PrintLine(fileNumber, Space(3) & AppSettings.PadText(CStr(ReportGrid.Rows(i).Cells("Column21").Value), 10, False) & " " & AppSettings.PadText(Strings.Left(CStr(ReportGrid.Rows(i).Cells("Column22").Value), 10), 10, False) & " " & AppSettings.PadText(Strings.Left(CStr(ReportGrid.Rows(i).Cells("Column23").Value), 40), 40, False) & " " & AppSettings.PadText(Format(CDbl(ReportGrid.Rows(i).Cells("Column24").Value), "#,##0.00"), 13, True) & " " & AppSettings.PadText(Format(CDbl(ReportGrid.Rows(i).Cells("Column17").Value), "#,##0.00"), 13, True) & " " & AppSettings.PadText(Strings.Left(CStr(ReportGrid.Rows(i).Cells("Column25").Value), 20), 20, False) & " " & AppSettings.PadText(CStr(ReportGrid.Rows(i).Cells("Column18").Value), 16, True))
                lineCount = lineCount + 1
                If lineCount > 65 Then
                    WriteHeaderSection(fileNumber, pageNumber)
                    pageNumber = pageNumber + 1
                    lineCount = 7
                End If
                ' The remark line prints when Column26 is non-blank and shows Column11's text cut
                ' to 70 characters. The unlabelled line after it shows Column13 when that cell is
                ' non-blank.
                If Len(Trim(ReportGrid.Rows(i).Cells("Column26").Value.ToString())) > 0 Then
                    PrintLine(fileNumber, Space(3) & Space(10) & "Remark: " & Space(10) & " " & AppSettings.PadText(Strings.Left(CStr(ReportGrid.Rows(i).Cells("Column11").Value), 70), 70, False))
                    lineCount = lineCount + 1
                    If lineCount > 65 Then
                        WriteHeaderSection(fileNumber, pageNumber)
                        pageNumber = pageNumber + 1
                        lineCount = 7
                    End If
                End If
                If Len(Trim(ReportGrid.Rows(i).Cells("Column13").Value.ToString())) > 0 Then
                    PrintLine(fileNumber, Space(3) & Space(10) & " " & Space(10) & " " & AppSettings.PadText(Strings.Left(CStr(ReportGrid.Rows(i).Cells("Column13").Value), 70), 70, False))
                    lineCount = lineCount + 1
                    If lineCount > 65 Then
                        WriteHeaderSection(fileNumber, pageNumber)
                        pageNumber = pageNumber + 1
                        lineCount = 7
                    End If
                End If
                ' Here the blank separator line depends on Column27 and Column14 both being blank
                ' after trimming.
                If Len(Trim(ReportGrid.Rows(i).Cells("Column27").Value.ToString())) = 0 And Len(Trim(ReportGrid.Rows(i).Cells("Column14").Value.ToString())) = 0 Then
                    PrintLine(fileNumber, "")
                    lineCount = lineCount + 1
                    If lineCount > 65 Then
                        WriteHeaderSection(fileNumber, pageNumber)
                        pageNumber = pageNumber + 1
                        lineCount = 7
                    End If
                End If
            End If
        Next
        ' A closing form feed ends the last page after the loop, even when ReportGrid is empty and
        ' only the header was written.
        PrintLine(fileNumber, Chr(12))
    End Sub

    ''' <summary>
    ''' Uses the same layout and page numbering as WriteHeaderSection but prints the three summary
    ''' heading lines. It also writes seven lines after the optional form feed, and because
    ''' pageNumber is ByVal it never changes the caller's page count.
    ''' </summary>
    Public Sub WriteFooterSection(ByVal fileNumber As Integer, ByVal pageNumber As Integer)
        If pageNumber = 0 Then
            pageNumber = pageNumber + 1
            PrintLine(fileNumber, Chr(18))
            PrintLine(fileNumber, Space(3) & Strings.Left(AppSettings.CompanyName, 80))
            PrintLine(fileNumber, Space(3) & "Date: " & EndDatePicker.Text & " - " & StartDatePicker.Text & "  Page: " & CStr(pageNumber) & "  Printed: " & CStr(Today))
            PrintLine(fileNumber, Chr(15))
            PrintLine(fileNumber, Space(3) & "Summary header line 1")
            PrintLine(fileNumber, Space(3) & "Summary header line 2")
            PrintLine(fileNumber, Space(3) & "Summary header line 3")
        Else
            PrintLine(fileNumber, Chr(12))
            pageNumber = pageNumber + 1
            PrintLine(fileNumber, Chr(18))
            PrintLine(fileNumber, Space(3) & Strings.Left(AppSettings.CompanyName, 80))
            PrintLine(fileNumber, Space(3) & "Date: " & EndDatePicker.Text & " - " & StartDatePicker.Text & "  Page: " & CStr(pageNumber) & "  Printed: " & CStr(Today))
            PrintLine(fileNumber, Chr(15))
            PrintLine(fileNumber, Space(3) & "Summary header line 1")
            PrintLine(fileNumber, Space(3) & "Summary header line 2")
            PrintLine(fileNumber, Space(3) & "Summary header line 3")
        End If
    End Sub

End Class

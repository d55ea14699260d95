' Builds and outputs a report for an invoice ID, and handles the editing form's load and button
' events. Each print method uses one of two engines. The Stimulsoft branch loads a report file,
' points each database in the compiled dictionary at AppSettings.Connection_String_Stimul, fills
' variables and renders into a ReportViewerForm. The Crystal Reports branch runs a query through
' _database, copies the rows into a TypedDataSet and sets parameter fields one at a time. The
' button handlers check the role combo box and AppSettings permissions before calling the form's
' record methods. _editMode, _commandText, _matchCount and _dataSetThree are form state that
' several methods overwrite, so a command string only holds until the next method builds another.
Imports System.IO
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary

Partial Public Class RecordEditForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its text is parsed as a number: a value above zero lets CheckPayments run, and the same
    ''' number goes into the CheckPayments commands and the HasMatchingCount query.
    ''' </summary>
    Friend IdLabel As System.Windows.Forms.Label
    Friend AmountTextBox As System.Windows.Forms.TextBox
    Friend RateTextBox As System.Windows.Forms.TextBox
    Friend TypeComboBox As System.Windows.Forms.ComboBox
    Friend ModeButton As System.Windows.Forms.Button
    Friend StatusComboBox As System.Windows.Forms.ComboBox
    Friend ReferenceTextBox As System.Windows.Forms.TextBox
    Friend ListGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend CodeLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' The focused row of this grid supplies Lc_Key to the Stimulsoft print branches and the value
    ''' tested before a delete; double-clicking it loads a record.
    ''' </summary>
    Friend RecordsGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend QuantityTextBox As System.Windows.Forms.TextBox


#Region "Methodes"


    ''' <summary>
    ''' Six-argument overload. In the Stimulsoft branch, Preview True prints and False shows the
    ''' viewer, and the SaveXFDF export then runs in both cases because nothing exits early. The
    ''' Crystal branch does not use Sealnumber or SaveXFDF. There, Direct and Preview choose between
    ''' printing one copy, opening the shared ReportConfig viewer, or asking the user through an
    ''' input box.
    ''' </summary>
    Public Sub PrintReport(ByVal Inv_ID As Integer, ByVal Preview As Boolean, ByVal Direct As Boolean, ByVal Company As String, ByVal Sealnumber As String, ByVal SaveXFDF As Boolean)

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If ContainsText(Company, "") Then
            Dim Report As StiReport = CreateReport()
            ' The path drops the last 9 characters of the startup path before appending Company.
            ' For example, "C:\App\bin\Debug" (16 characters) keeps 7 characters and becomes
            ' "C:\App\".
            LoadReport(Report, ConcatThree(GetLeftText(GetStartupPath(), GetTextLength(GetStartupPath()) - 9), "", Company))
            ' The loop below reads the databases from the compiled report's dictionary, so
            ' CompileReport has to run before it.
            CompileReport(Report)
            Dim databases As IEnumerator = GetCollectionEnumerator(GetDatabases(GetReportDictionary(GetCompiledReport(Report))))
            Try
                While MoveNextItem(databases)
                    ' CType throws InvalidCastException if any dictionary entry is not an
                    ' StiSqlDatabase, which ends the print before anything is rendered.
                    SetConnectionString(CType(GetCurrentItem(databases), StiSqlDatabase), AppSettings.Connection_String_Stimul)
                End While
            Finally
                ' Disposes the enumerator only when it implements IDisposable, as a For Each loop
                ' would. The Finally also runs when the cast above throws.
                Dim disposable As IDisposable = TryCast(databases, IDisposable)
                If disposable IsNot Nothing Then
                    DisposeComponent(disposable)
                End If
            End Try
            SetReportVariable(Report, "", AppSettings.CompanyNumber)
            ' The header text is built again on every call from the current PeriodStart and
            ' PeriodEnd settings.
            SetReportVariable(Report, "Headerquantaty", ConcatStrings(New String() {"", FormatValue(AppSettings.PeriodStart, ""), "", FormatValue(AppSettings.PeriodEnd, ""), ""}))
            SetReportVariable(Report, "Sealnumber", Sealnumber)
            SetReportVariable(Report, "Invoice", JoinStrings("", IntToText(Inv_ID)))

            Try
                ' Lc_Key is read from RecordsGridView's focused row, parsed to Double, converted
                ' to Decimal and passed through RoundAmount. If anything fails (no focused row, or
                ' text that won't parse), the empty Catch leaves the variable as the report file
                ' defines it and printing continues. The four-argument overloads have no such
                ' guard.
                Report("Lc_Key") = AppSettings.RoundAmount(CDec(ParseObjectDouble(GetObjectValueCopy(GetFocusedCellValue(RecordsGridView, "Lc_Key")))))
            Catch
            End Try

            ' Rendering happens before the report goes to the viewer or the printer. Synchronize
            ' runs on the rendered report's dictionary.
            Report.Render(False)
            Report.Dictionary.Synchronize()

            ' The viewer form is created on every Stimulsoft call, even when Preview leads to
            ' printing and the form is never shown.
            Dim rep As New ReportViewerForm("", Nothing, "", Preview)

            rep.fsdesiner.Report = Report
            rep.fsdesiner.Refresh()
            ' Makes the viewer a child of SessionInfo. WinForms throws if that form is not an MDI
            ' container.
            rep.MdiParent = My.Forms.SessionInfo

            ' A True Preview sends the report to the printer instead of showing it, so the viewer
            ' form stays hidden.
            If Preview Then
                Report.Print(True)
            Else
                rep.Show()
            End If

            ' Runs whenever SaveXFDF is True, after the report has either been printed or shown.
            If SaveXFDF And SaveXFDF Then
                If Not Directory.Exists(Application.StartupPath & "\xfdf") Then Directory.CreateDirectory(Application.StartupPath + "\xfdf")
                ' The reference text is split on every character that is invalid in a file name
                ' and rejoined with underscores. For example, "INV/12" becomes
                ' StartupPath\xfdf\INV_12.xfdf.
                Dim Filepath_XFDF As String = Application.StartupPath & "\xfdf\" & String.Join("_", Me.ReferenceTextBox.Text.Split(Path.GetInvalidFileNameChars())) & ".xfdf"

                rep.fsdesiner.Report = Report
                rep.fsdesiner.Refresh()

                ' Writes the rendered document in Stimulsoft's PDF export format to that
                ' .xfdf-named path.
                Report.ExportDocument(StiExportFormat.Pdf, Filepath_XFDF)

            End If

        Else
            Dim Data_Set As New DataSet
            ' Builds the query in the shared _commandText with Inv_ID spliced in. FillDataSet
            ' places the result in table 0.
            _commandText = "" & Inv_ID & ""
            _database.FillDataSet(_commandText, Data_Set)
            Dim mydata_set As New TypedDataSet
            ' Copies the rows by column index. The typed table needs at least as many columns, in
            ' the same order and of compatible types. Rows(i) assumes the typed table starts
            ' empty, so that the row just added sits at index i.
            For i As Integer = 0 To Data_Set.Tables(0).Rows.Count - 1
                mydata_set.Tables("").Rows.Add()
                For j As Integer = 0 To Data_Set.Tables(0).Columns.Count - 1
                    mydata_set.Tables("").Rows(i).Item(j) = Data_Set.Tables(0).Rows(i).Item(j)
                Next
            Next
            Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument

            ' Uses the same trimmed path as the Stimulsoft branch. A startup path shorter than 9
            ' characters gives a negative length, and Strings.Left throws ArgumentException.
            Report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & Company)
            Report.SetDataSource(mydata_set)

            Dim paramValues As New CrystalDecisions.Shared.ParameterValues
            Dim parampopup As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim paramFields As New CrystalDecisions.Shared.ParameterFields
            Dim paramField As New CrystalDecisions.Shared.ParameterField
            Dim rangeValue As New CrystalDecisions.Shared.ParameterRangeValue

            ' This value comes from a column of the first result row, not from the grid, so an
            ' empty result throws here. Val reads the leading number, so "12.345abc" gives 12.345,
            ' which then goes through CDec and RoundAmount.
            parampopup.Value = AppSettings.RoundAmount(CDec(Val(Data_Set.Tables(0).Rows(0).Item(""))))
            Dim crParameterFieldDefinitions As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions
            Dim crParameterFieldDefinition As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition

            ' Each block follows the same steps: look up the parameter definition by name, clear
            ' its current values, add the single discrete value, and apply it. A name that the
            ' loaded report does not define makes Item fail.
            crParameterFieldDefinitions = Report.DataDefinition.ParameterFields
            crParameterFieldDefinition = crParameterFieldDefinitions.Item("Lc_Key")
            paramValues = crParameterFieldDefinition.CurrentValues
            paramValues.Clear()
            paramValues.Add(parampopup)
            crParameterFieldDefinition.ApplyCurrentValues(paramValues)

            ' Company fills a report parameter here, in addition to naming the report file.
            parampopup.Value = Company
            crParameterFieldDefinitions = Report.DataDefinition.ParameterFields
            crParameterFieldDefinition = crParameterFieldDefinitions.Item("")
            paramValues = crParameterFieldDefinition.CurrentValues
            paramValues.Clear()
            paramValues.Add(parampopup)
            crParameterFieldDefinition.ApplyCurrentValues(paramValues)

            parampopup.Value = AppSettings.CurrDesignator
            crParameterFieldDefinitions = Report.DataDefinition.ParameterFields
            crParameterFieldDefinition = crParameterFieldDefinitions.Item("")
            paramValues = crParameterFieldDefinition.CurrentValues
            paramValues.Clear()
            paramValues.Add(parampopup)
            crParameterFieldDefinition.ApplyCurrentValues(paramValues)

            ' The same Code_Nonessix setting goes into Stimulsoft variables in the four-argument
            ' overloads. PrintReport0 spells that variable "Nonesix".
            parampopup.Value = AppSettings.Code_Nonessix
            crParameterFieldDefinitions = Report.DataDefinition.ParameterFields
            crParameterFieldDefinition = crParameterFieldDefinitions.Item("nonesix")
            paramValues = crParameterFieldDefinition.CurrentValues
            paramValues.Clear()
            paramValues.Add(parampopup)
            crParameterFieldDefinition.ApplyCurrentValues(paramValues)

            parampopup.Value = AppSettings.Code_5209
            crParameterFieldDefinitions = Report.DataDefinition.ParameterFields
            crParameterFieldDefinition = crParameterFieldDefinitions.Item("")
            paramValues = crParameterFieldDefinition.CurrentValues
            paramValues.Clear()
            paramValues.Add(parampopup)
            crParameterFieldDefinition.ApplyCurrentValues(paramValues)

            parampopup.Value = AppSettings.Code_Secondary
            crParameterFieldDefinitions = Report.DataDefinition.ParameterFields
            crParameterFieldDefinition = crParameterFieldDefinitions.Item("")
            paramValues = crParameterFieldDefinition.CurrentValues
            paramValues.Clear()
            paramValues.Add(parampopup)
            crParameterFieldDefinition.ApplyCurrentValues(paramValues)

            ' Carries the same period text as the Stimulsoft Headerquantaty variable, formatted
            ' here with VB's Format.
            parampopup.Value = "" & Format(AppSettings.PeriodStart, "") & "" & Format(AppSettings.PeriodEnd, "") & ""

            crParameterFieldDefinitions = Report.DataDefinition.ParameterFields
            crParameterFieldDefinition = crParameterFieldDefinitions.Item("Headerquantaty")
            paramValues = crParameterFieldDefinition.CurrentValues
            paramValues.Clear()
            paramValues.Add(parampopup)
            crParameterFieldDefinition.ApplyCurrentValues(paramValues)

            ' Direct skips the input box. With Preview, one copy goes to the printer:
            ' PrintToPrinter(1, False, 0, 0) means one uncollated copy, and the 0, 0 page range
            ' prints all pages. Without Preview, the report opens in the shared ReportConfig
            ' viewer.
            If Direct Then
                If Preview Then
                    Report.PrintToPrinter(1, False, 0, 0)
                    Exit Sub
                End If
                My.Forms.ReportConfig.crv.ReportSource = Report
                My.Forms.ReportConfig.crv.Refresh()
                My.Forms.ReportConfig.Show()
                Exit Sub
            End If
            ' The typed number chooses an action, not a copy count: 1 prints AppSettings.adjcopy
            ' copies and 2 opens the shared viewer. Val turns text that is not a number, or a
            ' cancelled box, into 0, and Math.Round rounds, so "1.4" acts as 1 and "2.5" as 2. Any
            ' other value matches no case and nothing happens.
            Select Case Math.Round(Val(InputBox("Please Input the number of copies to print (maximum) " & AppSettings.adjcopy & "", "Printing the document", "1", -1, -1)))
                Case 1
                    ' adjcopy becomes the copy count through Val and then CInt. CInt rounds halves
                    ' to even, so "2.5" gives 2 and "3.5" gives 4, and text that is not a number
                    ' gives 0.
                    Report.PrintToPrinter(CInt(Val(AppSettings.adjcopy)), False, 0, 0)
                Case 2
                    ' ReportConfig is the My.Forms default instance, so every print call reuses
                    ' one form, and its viewer shows whichever report was assigned last.
                    My.Forms.ReportConfig.crv.ReportSource = Report
                    My.Forms.ReportConfig.crv.Refresh()
                    My.Forms.ReportConfig.Show()
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Four-argument overload. The Stimulsoft branch sets more variables (currency designator,
    ''' company number and the three codes) but no Sealnumber, and it never exports. Preview prints
    ''' and then exits. The Crystal branch loads a path that does not include Company, so Company
    ''' only fills a parameter.
    ''' </summary>
    Public Sub PrintReport(ByVal Inv_ID As Integer, ByVal Preview As Boolean, ByVal Direct As Boolean, ByVal Company As String)

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If ContainsText(Company, "") Then
            Dim Report As StiReport = CreateReport()
            LoadReport(Report, ConcatThree(GetLeftText(GetStartupPath(), GetTextLength(GetStartupPath()) - 9), "", Company))
            CompileReport(Report)
            Dim databases As IEnumerator = GetCollectionEnumerator(GetDatabases(GetReportDictionary(GetCompiledReport(Report))))
            Try
                While MoveNextItem(databases)
                    SetConnectionString(CType(GetCurrentItem(databases), StiSqlDatabase), AppSettings.Connection_String_Stimul)
                End While
            Finally
                Dim disposable As IDisposable = TryCast(databases, IDisposable)
                If disposable IsNot Nothing Then
                    DisposeComponent(disposable)
                End If
            End Try

            SetReportVariable(Report, "", AppSettings.CurrDesignator)
            SetReportVariable(Report, "", JoinStrings("", IntToText(AppSettings.CompanyNumber)))
            SetReportVariable(Report, "Invoice", JoinStrings("", IntToText(Inv_ID)))
            SetReportVariable(Report, "nonesix", AppSettings.Code_Nonessix)
            SetReportVariable(Report, "", AppSettings.Code_5209)
            SetReportVariable(Report, "", AppSettings.Code_Secondary)
            ' Unlike the six-argument overload, there is no Try here, so a missing focused row or
            ' an unparsable Lc_Key cell ends the call before rendering.
            Report("Lc_Key") = AppSettings.RoundAmount(CDec(ParseObjectDouble(GetObjectValueCopy(GetFocusedCellValue(RecordsGridView, "Lc_Key")))))
            ' The StiReport indexer assigns values directly, just as SetReportVariable does for
            ' the lines above.
            Report("") = Company
            Report("Headerquantaty") = "" & Format(AppSettings.PeriodStart, "") & "" & Format(AppSettings.PeriodEnd, "") & ""

            Report.Render(False)
            Report.Dictionary.Synchronize()

            Dim rep As New ReportViewerForm("", Nothing, "", Preview)

            rep.fsdesiner.Report = Report
            rep.fsdesiner.Refresh()
            rep.MdiParent = My.Forms.SessionInfo

            ' The Exit Sub keeps the viewer hidden after printing. Only a False Preview reaches
            ' rep.Show.
            If Preview Then
                Report.Print(True)
                Exit Sub
            End If
            rep.Show()

        Else
            Dim Data_Set As New DataSet
            ' Inv_ID is appended to the end of the shared command text.
            _commandText = "" & Inv_ID
            _database.FillDataSet(_commandText, Data_Set)
            Dim mydata_set As New TypedDataSet
            For i As Integer = 0 To Data_Set.Tables(0).Rows.Count - 1
                mydata_set.Tables("").Rows.Add()
                For j As Integer = 0 To Data_Set.Tables(0).Columns.Count - 1
                    mydata_set.Tables("").Rows(i).Item(j) = Data_Set.Tables(0).Rows(i).Item(j)
                Next
            Next
            Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument

            ' The report path is fixed here, whichever Company is passed.
            Report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "")
            Report.SetDataSource(mydata_set)

            Dim paramValues As New CrystalDecisions.Shared.ParameterValues
            Dim parampopup As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim paramFields As New CrystalDecisions.Shared.ParameterFields
            Dim paramField As New CrystalDecisions.Shared.ParameterField
            Dim rangeValue As New CrystalDecisions.Shared.ParameterRangeValue

            ' Lc_Key comes from the first row of the query result, so a query that returns no rows
            ' throws before any parameter is set.
            parampopup.Value = AppSettings.RoundAmount(CDec(Val(Data_Set.Tables(0).Rows(0).Item("Lc_Key"))))
            Dim crParameterFieldDefinitions As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions
            Dim crParameterFieldDefinition As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition

            crParameterFieldDefinitions = Report.DataDefinition.ParameterFields
            crParameterFieldDefinition = crParameterFieldDefinitions.Item("Lc_Key")
            paramValues = crParameterFieldDefinition.CurrentValues
            paramValues.Clear()
            paramValues.Add(parampopup)
            crParameterFieldDefinition.ApplyCurrentValues(paramValues)

            parampopup.Value = Company
            crParameterFieldDefinitions = Report.DataDefinition.ParameterFields
            crParameterFieldDefinition = crParameterFieldDefinitions.Item("")
            paramValues = crParameterFieldDefinition.CurrentValues
            paramValues.Clear()
            paramValues.Add(parampopup)
            crParameterFieldDefinition.ApplyCurrentValues(paramValues)

            parampopup.Value = AppSettings.CurrDesignator
            crParameterFieldDefinitions = Report.DataDefinition.ParameterFields
            crParameterFieldDefinition = crParameterFieldDefinitions.Item("")
            paramValues = crParameterFieldDefinition.CurrentValues
            paramValues.Clear()
            paramValues.Add(parampopup)
            crParameterFieldDefinition.ApplyCurrentValues(paramValues)

            parampopup.Value = "" & Format(AppSettings.PeriodStart, "") & "" & Format(AppSettings.PeriodEnd, "") & ""
            crParameterFieldDefinitions = Report.DataDefinition.ParameterFields
            crParameterFieldDefinition = crParameterFieldDefinitions.Item("Headerquantaty")
            paramValues = crParameterFieldDefinition.CurrentValues
            paramValues.Clear()
            paramValues.Add(parampopup)
            crParameterFieldDefinition.ApplyCurrentValues(paramValues)

            ' Same Direct and Preview handling as in the six-argument overload.
            If Direct Then
                If Preview Then
                    Report.PrintToPrinter(1, False, 0, 0)
                    Exit Sub
                End If
                My.Forms.ReportConfig.crv.ReportSource = Report
                My.Forms.ReportConfig.crv.Refresh()
                My.Forms.ReportConfig.Show()
                Exit Sub
            End If
            ' Same choice of action as in the six-argument overload, based on the rounded number
            ' the user types.
            Select Case Math.Round(Val(InputBox("Please Input the number of copies to print (maximum) " & AppSettings.adjcopy & "", "Printing the document", "1", -1, -1)))
                Case 1
                    Report.PrintToPrinter(CInt(Val(AppSettings.adjcopy)), False, 0, 0)
                Case 2
                    My.Forms.ReportConfig.crv.ReportSource = Report
                    My.Forms.ReportConfig.crv.Refresh()
                    My.Forms.ReportConfig.Show()
            End Select

        End If

    End Sub


    ''' <summary>
    ''' Follows the four-argument overload's Stimulsoft steps, but spells the code variable
    ''' "Nonesix". Its Crystal branch sets only the currency designator parameter; Lc_Key, Company
    ''' and the period text are not passed.
    ''' </summary>
    Public Sub PrintReport0(ByVal Inv_ID As Integer, ByVal Preview As Boolean, ByVal Direct As Boolean, ByVal Company As String)

        If ContainsText(Company, "") Then
            Dim Report As StiReport = CreateReport()
            LoadReport(Report, ConcatThree(GetLeftText(GetStartupPath(), GetTextLength(GetStartupPath()) - 9), "", Company))
            CompileReport(Report)
            Dim databases As IEnumerator = GetCollectionEnumerator(GetDatabases(GetReportDictionary(GetCompiledReport(Report))))
            Try
                While MoveNextItem(databases)
                    SetConnectionString(CType(GetCurrentItem(databases), StiSqlDatabase), AppSettings.Connection_String_Stimul)
                End While
            Finally
                Dim disposable As IDisposable = TryCast(databases, IDisposable)
                If disposable IsNot Nothing Then
                    DisposeComponent(disposable)
                End If
            End Try

            SetReportVariable(Report, "", AppSettings.CurrDesignator)
            SetReportVariable(Report, "", JoinStrings("", IntToText(AppSettings.CompanyNumber)))
            SetReportVariable(Report, "", JoinStrings("", IntToText(Inv_ID)))
            SetReportVariable(Report, "Nonesix", AppSettings.Code_Nonessix)
            SetReportVariable(Report, "", AppSettings.Code_5209)
            SetReportVariable(Report, "", AppSettings.Code_Secondary)
            ' There is no Try here either, so a failure reading the focused Lc_Key cell ends the
            ' call.
            Report("Lc_Key") = AppSettings.RoundAmount(CDec(ParseObjectDouble(GetObjectValueCopy(GetFocusedCellValue(RecordsGridView, "Lc_Key")))))
            Report("") = Company
            Report("Headerquantaty") = "" & Format(AppSettings.PeriodStart, "") & "" & Format(AppSettings.PeriodEnd, "") & ""

            Report.Render(False)
            Report.Dictionary.Synchronize()

            Dim rep As New ReportViewerForm("", Nothing, "", Preview)

            rep.fsdesiner.Report = Report
            rep.fsdesiner.Refresh()
            rep.MdiParent = My.Forms.SessionInfo

            If Preview Then
                Report.Print(True)
                Exit Sub
            End If
            rep.Show()

        Else
            Dim Data_Set As New DataSet
            _commandText = "" & Inv_ID
            _database.FillDataSet(_commandText, Data_Set)
            Dim mydata_set As New TypedDataSet
            For i As Integer = 0 To Data_Set.Tables(0).Rows.Count - 1
                mydata_set.Tables("").Rows.Add()
                For j As Integer = 0 To Data_Set.Tables(0).Columns.Count - 1
                    mydata_set.Tables("").Rows(i).Item(j) = Data_Set.Tables(0).Rows(i).Item(j)
                Next
            Next
            Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument

            Report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "")
            Report.SetDataSource(mydata_set)

            Dim paramValues As New CrystalDecisions.Shared.ParameterValues
            Dim parampopup As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim paramFields As New CrystalDecisions.Shared.ParameterFields
            Dim paramField As New CrystalDecisions.Shared.ParameterField
            Dim rangeValue As New CrystalDecisions.Shared.ParameterRangeValue

            ' This is the only parameter set in this branch. Any other parameter keeps whatever
            ' value the report file holds.
            parampopup.Value = AppSettings.CurrDesignator
            Dim crParameterFieldDefinitions As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinitions
            Dim crParameterFieldDefinition As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition

            crParameterFieldDefinitions = Report.DataDefinition.ParameterFields
            crParameterFieldDefinition = crParameterFieldDefinitions.Item("")
            paramValues = crParameterFieldDefinition.CurrentValues
            paramValues.Clear()
            paramValues.Add(parampopup)
            crParameterFieldDefinition.ApplyCurrentValues(paramValues)

            If Direct Then
                If Preview Then
                    Report.PrintToPrinter(1, False, 0, 0)
                    Exit Sub
                End If
                My.Forms.ReportConfig.crv.ReportSource = Report
                My.Forms.ReportConfig.crv.Refresh()
                My.Forms.ReportConfig.Show()
                Exit Sub
            End If
            Select Case Math.Round(Val(InputBox("Please Input the number of copies to print (maximum) " & AppSettings.adjcopy & "", "Printing the document", "1", -1, -1)))
                Case 1
                    Report.PrintToPrinter(CInt(Val(AppSettings.adjcopy)), False, 0, 0)
                Case 2
                    My.Forms.ReportConfig.crv.ReportSource = Report
                    My.Forms.ReportConfig.crv.Refresh()
                    My.Forms.ReportConfig.Show()
            End Select
        End If


    End Sub

    ''' <summary>
    ''' Runs only in edit mode 0, when IdLabel holds a number above zero and the sender is
    ''' AmountTextBox itself. It then executes two commands, reports, and resets the form.
    ''' </summary>
    Public Sub CheckPayments(ByVal e As Object)

        ' And evaluates both sides, so IdLabel is parsed even when _editMode is not 0. AndAlso
        ' only short-circuits the sender test, which compares references, so calls from any other
        ' control do nothing.
        If _editMode = 0 And ParseDouble(GetControlText(IdLabel)) > 0 AndAlso e Is AmountTextBox Then

            ' The first command carries the rate, quantity, amount and ID, each parsed to Double
            ' and turned back into text.
            _commandText = ConcatStrings(New String() {"", DoubleToText(ParseDouble(GetControlText(RateTextBox))), "", DoubleToText(ParseDouble(GetControlText(QuantityTextBox))), "", DoubleToText(ParseDouble(GetControlText(AmountTextBox))), "", DoubleToText(ParseDouble(GetControlText(IdLabel)))})
            _database.ExecuteCommand(_commandText)

            ' The second command uses the DatePicker date twice in SqlDateFormat, the amount
            ' twice, the ID and the trimmed reference. Doubling single quotes ("O'Neil" becomes
            ' "O''Neil") lets the reference sit inside a quoted SQL literal.
            _commandText = ConcatStrings(New String() {"", FormatValue(GetPickerDate(DatePicker), AppSettings.SqlDateFormat), "", FormatValue(GetPickerDate(DatePicker), AppSettings.SqlDateFormat), "", DoubleToText(ParseDouble(GetControlText(AmountTextBox))), "", DoubleToText(ParseDouble(GetControlText(AmountTextBox))), "", DoubleToText(ParseDouble(GetControlText(IdLabel))), "", Replace(TrimText(GetControlText(ReferenceTextBox)), "'", "''"), ""})
            _database.ExecuteCommand(_commandText)

            ShowMessageBox("", MsgBoxStyle.Information, Nothing)

            ' Resets the form after both commands, then reloads the detail list with
            ' DefaultFilter.
            ClearState()
            RunDetailQuery(AppSettings.DefaultFilter, "")

        End If

    End Sub

    ''' <summary>
    ''' Table and field names are spliced in as text, and the value goes in through DoubleToText. A
    ''' message appears whenever the first result table does not hold exactly one row, so both zero
    ''' rows and duplicates trigger it. Nothing is returned; the rows stay in _dataSetThree.
    ''' </summary>
    Public Sub VerifyRecord(ByVal tableName As String, ByVal fieldName As String, ByVal value As Double)

        ' Clearing first stops rows from an earlier call from adding to the count.
        ClearDataSet(_dataSetThree)
        _commandText = ConcatStrings(New String() {"", tableName, "", fieldName, "", DoubleToText(value), ""})
        _database.FillDataSet(_commandText, _dataSetThree)
        If GetCollectionCount(GetDataRows(GetTableByIndex(GetDataTables(_dataSetThree), 0))) <> 1 Then
            ShowMessageBox(ConcatThree(IntToText(GetCollectionCount(GetDataRows(GetTableByIndex(GetDataTables(_dataSetThree), 0)))), "", _commandText), MsgBoxStyle.Information, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Stores the scalar count in _matchCount and returns True when NoteTextBox's number equals it.
    ''' For example, a count of 3 with Note "3" gives True, which SaveButton_Click treats as an
    ''' error that blocks saving. Edit mode 1 leaves IdLabel out of the query; other modes filter by
    ''' it.
    ''' </summary>
    Public Function HasMatchingCount() As Boolean

        If _editMode = 1 Then
            _matchCount = ToIntegerValue(_database.ExecuteScalar(ConcatStrings(New String() {"", Replace(TrimText(GetControlText(ReferenceTextBox)), "'", "''"), "", FormatValue(AppSettings.PeriodStart, ""), "", FormatValue(AppSettings.PeriodEnd, ""), "", IntToText(AppSettings.CompanyNumber), ""})))
            If ParseDoubleText(TrimText(GetControlText(NoteTextBox))) = _matchCount Then
                Return True
            End If
            Return False
        End If

        ' Same comparison as the mode-1 branch, with the query also narrowed by IdLabel's number.
        _matchCount = ToIntegerValue(_database.ExecuteScalar(ConcatStrings(New String() {"", DoubleToText(ParseDouble(GetControlText(IdLabel))), "", Replace(TrimText(GetControlText(ReferenceTextBox)), "'", "''"), "", FormatValue(AppSettings.PeriodStart, ""), "", FormatValue(AppSettings.PeriodEnd, ""), "", IntToText(AppSettings.CompanyNumber), ""})))
        If ParseDoubleText(TrimText(GetControlText(NoteTextBox))) = _matchCount Then
            Return True
        End If
        Return False

    End Function

    ''' <summary>
    ''' Name is spliced between the two text parts, and the first value returned is converted to
    ''' Integer.
    ''' </summary>
    Public Function IsInvoiceExist(ByVal Name As String) As Integer

        _commandText = ConcatThree("", Name, "")
        Return ToIntegerValue(_database.ExecuteScalar(_commandText))

    End Function

    ''' <summary>
    ''' Returns the query's scalar plus one, so 41 gives 42. The query is scoped by the given
    ''' number, the period and the company.
    ''' </summary>
    Public Function GetNextNumber(ByVal number As Integer) As Integer

        _commandText = ConcatStrings(New String() {"", IntToText(number), "", FormatValue(AppSettings.PeriodStart, ""), "", FormatValue(AppSettings.PeriodEnd, ""), "", IntToText(AppSettings.CompanyNumber)})
        Return ToIntegerValue(AddObjects(_database.ExecuteScalar(_commandText), 1))

    End Function

#End Region

#Region "Form Events"

    Private Sub RecordEditForm2_Load(ByVal sender As Object, ByVal e As EventArgs)

        ' Limits both date pickers to the period, and sets the from and to pickers to its full
        ' span.
        SetPickerMinDate(DatePicker, AppSettings.PeriodStart)
        SetPickerMaxDate(DatePicker, AppSettings.PeriodEnd)
        SetPickerMinDate(DateTimePicker3, AppSettings.PeriodStart)
        SetPickerMaxDate(DateTimePicker3, AppSettings.PeriodEnd)
        SetPickerDate(_fromDatePicker, AppSettings.PeriodStart)
        SetPickerDate(_toDatePicker, AppSettings.PeriodEnd)

        ' The same TaxType comparison appears in SaveButton_Click. When it matches, NoteTextBox is
        ' editable, in the tab order and required on save; otherwise it is read-only and skipped
        ' by Tab.
        If CompareStrings(AppSettings.TaxType, "", False) = 0 Then
            SetTextBoxReadOnly(NoteTextBox, False)
            SetTabStop(NoteTextBox, True)
        Else
            SetTextBoxReadOnly(NoteTextBox, True)
            SetTabStop(NoteTextBox, False)
        End If

        InitializeForm()
        ' StatusComboBox starts disabled after InitializeForm runs.
        SetControlEnabled(StatusComboBox, False)
        SetControlText(CountLabel, AppSettings.RecordCountText)

        Dim mode As String = AppSettings.CurrentMode
        ' A mode that fails this comparison may still pass the inner one, which shows the column
        ' and relabels ModeButton. A mode that matches here hides the column and sets its caption
        ' and the button text instead.
        If CompareStrings(mode, "", False) <> 0 Then
            If CompareStrings(mode, "", False) = 0 Then
                SetColumnVisible(GetGridColumnByName(GetGridColumns(ListGridView), ""), True)
                SetControlText(ModeButton, "")
            End If
        Else
            SetColumnVisible(GetGridColumnByName(GetGridColumns(ListGridView), ""), False)
            SetColumnCaption(GetGridColumnByName(GetGridColumns(ListGridView), ""), "")
            SetControlText(ModeButton, "")
        End If

        ' Runs after the column visibility and captions are set, so it works with the final grid
        ' layout.
        AppSettings.AdvancedSearchGrid(ListGridView, "")

    End Sub

    Private Sub NewButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Blocks any role index other than 0 unless HasFullAccess passes. Because And does not
        ' short-circuit, HasFullAccess is called for every role. CanAdd is checked next.
        If GetSelectedIndex(My.Forms.SessionInfo.CurrentRole) <> 0 And Not AppSettings.HasFullAccess("") Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If

        If Not AppSettings.CanAdd("") Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If

        BeginNewRecord()
    End Sub

    Private Sub EditButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Same role gate as NewButton_Click, followed by the CanEdit check.
        If GetSelectedIndex(My.Forms.SessionInfo.CurrentRole) <> 0 And Not AppSettings.HasFullAccess("") Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If

        If Not AppSettings.CanEdit("") Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If

        EnterEditMode()
    End Sub

    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The checks run in order: category, code, type, then the TaxType-only note checks. The
        ' first failure shows a message, focuses the offending control and exits before anything
        ' is saved.
        If GetSelectedIndex(_categoryComboBox) = -1 Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(_categoryComboBox)
            Exit Sub
        End If

        ' AndObjects combines the results late-bound: the code counts as missing only when both
        ' the text comparison holds and EditValue equals -1.
        If ToBooleanValue(AndObjects(CompareStrings(GetControlText(CodeLookUpEdit), "", False) = 0, CompareObjects(GetEditValue(CodeLookUpEdit), -1, False))) Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(CodeLookUpEdit)
            Exit Sub
        End If

        If GetSelectedIndex(TypeComboBox) = -1 Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            FocusControl(TypeComboBox)
            Exit Sub
        End If

        If CompareStrings(AppSettings.TaxType, "", False) = 0 Then
            If ParseDouble(GetControlText(NoteTextBox)) = 0 Then
                ShowMessageBox("", MsgBoxStyle.Information, Nothing)
                FocusControl(NoteTextBox)
                Exit Sub
            End If

            ' A True result means the note number equals the stored count, and the save is
            ' refused.
            If HasMatchingCount() Then
                ShowMessageBox("", MsgBoxStyle.Critical, Nothing)
                FocusControl(NoteTextBox)
                Exit Sub
            End If
        End If

        ' Mode 1 goes to SaveRecord and any other mode to SaveChanges. DiscardChanges runs after
        ' either one.
        If _editMode = 1 Then
            SaveRecord()
        Else
            SaveChanges()
        End If

        DiscardChanges()
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Same role gate as NewButton_Click, followed by the CanDelete check.
        If GetSelectedIndex(My.Forms.SessionInfo.CurrentRole) <> 0 And Not AppSettings.HasFullAccess("") Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If

        If Not AppSettings.CanDelete("") Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If

        If ShowMessageBox("", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            ' After the user confirms, a focused-row value above zero blocks the delete. Otherwise
            ' ShowStatusSummary runs and then CancelChanges.
            If IsObjectGreaterThan(GetFocusedCellValue(RecordsGridView, ""), 0, False) Then
                ShowMessageBox("", MsgBoxStyle.Information, Nothing)
                Exit Sub
            End If

            ShowStatusSummary()
            CancelChanges()
        End If
    End Sub

    Private Sub ClearButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ClearState()
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ConfirmClose()
    End Sub

    Private Sub RecordsGridView_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Acts only when at least one row is selected. It loads the record, enables Button2 and
        ' the edit and delete buttons, and disables Button5 and the cancel button.
        If GetSelectedRowIndexes(RecordsGridView).Length <> 0 Then
            LoadRecord()
            SetControlEnabled(Button2, True)
            SetControlEnabled(_editButton, True)
            SetControlEnabled(_deleteButton, True)
            SetControlEnabled(Button5, False)
            SetControlEnabled(_cancelButton, False)
        End If
    End Sub

#End Region

End Class

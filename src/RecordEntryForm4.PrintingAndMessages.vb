' Prints, exports and messages for a record entry form whose current record id is parsed from
' Label16 and _idLabel. PrintReport has two paths: a Stimulsoft report filled with header settings
' and three database totals, shown in a child viewer and optionally saved as PDF; or a Crystal
' Reports document loaded from a query copied into a typed dataset, given its parameters, then
' printed, previewed or exported. The grid handlers act only when exactly one row is selected and
' its focused cell equals the current id, then call the print, export or show routines.
' OnSaveClick validates the entry, saves it, reloads the grid and details, and may then call
' PrepareDocumentText to fill a message template and send it. _sqlText is shared by every query
' here and is overwritten before each one, so its value is only meaningful right after it is set.
Imports System.ComponentModel
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class RecordEntryForm4
    Inherits Form

    ''' <summary>
    ''' Holds the message PrepareDocumentText is building; each substitution pass replaces it with a
    ''' new string, and the final text is what gets sent.
    ''' </summary>
    Private _messageText As String

    ''' <summary>
    ''' Its text is read through Val as the record id used in queries, grid row checks,
    ''' SaveItemLines and SendTextMessage.
    ''' </summary>
    Friend Label16 As System.Windows.Forms.Label
    Friend GridControl2 As DevExpress.XtraGrid.GridControl
    ''' <summary>
    ''' Its selection count and focused cell decide whether the row handlers act, and it is the view
    ''' exported to Excel.
    ''' </summary>
    Friend GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' OnSaveClick fills this from the database; that value is compared with BalanceBox and later
    ''' substituted into the outgoing message.
    ''' </summary>
    Friend TBpriz As System.Windows.Forms.TextBox

    ''' <summary>
    ''' OSID is passed to the report and used to build its data query; Debug and pdf choose printer
    ''' or viewer; Tipos is the report file name; type is passed as a report parameter and becomes
    ''' part of the export file name; sendToStamp requests a PDF export.
    ''' </summary>
    Public Sub PrintReport(ByVal OSID As Integer, ByVal Debug As Boolean, ByVal pdf As Boolean, ByVal Tipos As String, ByVal type As String, ByVal sendToStamp As Boolean)
        If Tipos.Contains("") Then

            Dim pReport As New Stimulsoft.Report.StiReport

            ' Strings.Left drops the last nine characters of the startup path, e.g.
            ' "C:\App\bin\Debug" (16 characters) keeps 7 and becomes "C:\App\"; a startup path
            ' shorter than nine characters gives a negative length and Strings.Left throws.
            pReport.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & Tipos)
            ' Compiling first is needed because the loop below edits the compiled report's
            ' dictionary, pointing every SQL database it holds at the configured connection
            ' instead of the one saved in the report file.
            pReport.Compile()
            For Each pDatabase As Stimulsoft.Report.Dictionary.StiSqlDatabase In pReport.CompiledReport.Dictionary.Databases
                pDatabase.ConnectionString = AppSettings.ReportConnectionString
            Next

            Dim uid As Integer
            Dim ud As String
            Dim pres2 As Double
            Dim pres1 As Double
            Dim pres As Double
            _sqlText = "select * from tbl24 where id=" & Val(_idLabel.Text)
            ' A uid of 0 means no linked record; the three total queries below still run with 0 in
            ' their text.
            uid = CInt(DbHelper.get_data(_sqlText))
            ud = "Είναι Απαραίτητο"
            ' When uid is 0, ud keeps the default text set just above, and that default is what
            ' the protinomeno variable receives further down.
            If uid = 0 Then
                pReport("ud") = ""
            Else
                _sqlText = "select * from tbl24 where id=" & uid & ""
                ud = CStr(DbHelper.get_data(_sqlText))
            End If
            pres2 = 0
            _sqlText = "select * from tbl24 where id3=" & uid
            ' Each of the three values below is built by concatenating uid, and for the sums a
            ' lookup's EditValue passed through Val, straight into the SQL text, and each result
            ' is forced to Double with CDbl.
            pres2 = CDbl(DbHelper.get_data(_sqlText))
            pres1 = 0
            _sqlText = CStr("select sum(pliromi) from tbl26 where prosfigi=" & uid & "" & Val(CategoryLookUp.EditValue))
            pres1 = CDbl(DbHelper.get_data(_sqlText))
            pres = 0
            _sqlText = CStr("select sum(pliromi) from tbl20 where prosfigi=" & uid & "" & Val(AccountLookup.EditValue))
            pres = CDbl(DbHelper.get_data(_sqlText))
            pReport("") = AppSettings.HeaderLine1
            pReport("") = "" & AppSettings.CurrentUserId
            pReport("OsId") = "" & OSID
            pReport("") = type
            pReport("") = AppSettings.HeaderLine2
            pReport("") = AppSettings.HeaderLine3
            pReport("") = AppSettings.HeaderLine4
            pReport("protinomeno") = ud
            pReport("") = InputBox12.Text
            pReport("apodexti") = pres1
            pReport("paralavi") = pres2
            pReport("prosfigi") = pres

            ' The report is rendered before the viewer receives it, so the viewer shows finished
            ' pages.
            pReport.Render(False)
            pReport.Dictionary.Synchronize()
            Dim wf As New ReportViewerForm("", Nothing, "", False)
            wf.StiViewer.Report = pReport
            wf.StiViewer.Refresh()
            ' The viewer becomes a child window of the SessionInfo form; Show is not modal, so
            ' PrintReport continues at once.
            wf.MdiParent = My.Forms.SessionInfo
            wf.Show()
            If sendToStamp And sendToStamp Then
                If Not Directory.Exists("") Then
                    Directory.CreateDirectory(Application.StartupPath & "")
                End If
                ' The file name depends on CodePrefixBox and type, so exports of the same code and
                ' type share one path.
                Dim tempPdfFile As String = Application.StartupPath & "" & CodePrefixBox.Text & "" & type & ""
                wf.StiViewer.Report = pReport
                wf.StiViewer.Refresh()
                pReport.ExportDocument(Stimulsoft.Report.StiExportFormat.Pdf, tempPdfFile)
            End If
            ' Returning here keeps the Crystal Reports path below from also running.
            Exit Sub
        End If

        Dim myds As New DataSet
        _sqlText = "" & OSID
        DbHelper.fill_dataset(_sqlText, myds)
        Dim typedDs As New TypedDataSet
        ' Cells are copied by column index, so the typed table's column order and count must match
        ' the query result; for 3 rows of 5 columns this makes 15 assignments, each into a blank
        ' row added first.
        For n As Integer = 0 To myds.Tables(0).Rows.Count - 1
            typedDs.Tables("").Rows.Add()
            For m As Integer = 0 To myds.Tables(0).Columns.Count - 1
                typedDs.Tables("").Rows(n).Item(m) = myds.Tables(0).Rows(n).Item(m)
            Next
        Next
        Dim myReport As New ReportDocument
        myReport.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & Tipos)
        myReport.SetDataSource(typedDs)

        ' One discrete value object is reused for every parameter: each block sets its value,
        ' clears the parameter's current values so only one remains, adds it and applies it before
        ' the next block sets it again.
        Dim crParameterValues As New ParameterValues
        Dim crParameterDiscreteValue As New ParameterDiscreteValue
        Dim crParameterFields As New ParameterFields
        Dim crParameterField As New ParameterField
        Dim crParameterRangeValue As New ParameterRangeValue
        Dim crParameterFieldDefinition As ParameterFieldDefinition

        crParameterDiscreteValue.Value = type
        crParameterFieldDefinition = myReport.DataDefinition.ParameterFields.Item("")
        crParameterValues = crParameterFieldDefinition.CurrentValues
        crParameterValues.Clear()
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

        crParameterDiscreteValue.Value = AppSettings.HeaderLine1
        crParameterFieldDefinition = myReport.DataDefinition.ParameterFields.Item("")
        crParameterValues = crParameterFieldDefinition.CurrentValues
        crParameterValues.Clear()
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

        crParameterDiscreteValue.Value = AppSettings.HeaderLine2
        crParameterFieldDefinition = myReport.DataDefinition.ParameterFields.Item("")
        crParameterValues = crParameterFieldDefinition.CurrentValues
        crParameterValues.Clear()
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

        crParameterDiscreteValue.Value = AppSettings.HeaderLine3
        crParameterFieldDefinition = myReport.DataDefinition.ParameterFields.Item("")
        crParameterValues = crParameterFieldDefinition.CurrentValues
        crParameterValues.Clear()
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

        crParameterDiscreteValue.Value = AppSettings.HeaderLine4
        crParameterFieldDefinition = myReport.DataDefinition.ParameterFields.Item("")
        crParameterValues = crParameterFieldDefinition.CurrentValues
        crParameterValues.Clear()
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

        Dim uid2 As Integer
        _sqlText = "" & Val(_idLabel.Text)
        uid2 = CInt(DbHelper.get_data(_sqlText))
        ' A uid2 of 0, or a lookup result of Nothing, both give the parameter the value 0.
        If uid2 = 0 Then
            crParameterDiscreteValue.Value = 0
        Else
            _sqlText = "" & uid2 & ""
            crParameterDiscreteValue.Value = DbHelper.get_data(_sqlText)
            If crParameterDiscreteValue.Value = Nothing Then
                crParameterDiscreteValue.Value = 0
            End If
        End If
        crParameterFieldDefinition = myReport.DataDefinition.ParameterFields.Item("")
        crParameterValues = crParameterFieldDefinition.CurrentValues
        crParameterValues.Clear()
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldDefinition.ApplyCurrentValues(crParameterValues)

        ' pdf with Debug prints one uncollated copy of all pages (0, 0 means no page limits) to
        ' the default printer; pdf without Debug previews in the ReportConfig viewer; without pdf
        ' the user is asked.
        If pdf Then
            If Debug Then
                myReport.PrintToPrinter(1, False, 0, 0)
            Else
                My.Forms.ReportConfig.CrystalViewer.ReportSource = myReport
                My.Forms.ReportConfig.CrystalViewer.Refresh()
                My.Forms.ReportConfig.Show()
            End If
        Else
            ' The reply goes through Val and is rounded. Non-numeric input or Cancel gives 0,
            ' which matches no Case, so nothing prints.
            Select Case Math.Round(Val(InputBox("" & AppSettings.PrintCopies & "", "", "", -1, -1)))
                ' Math.Round rounds halves to the even number, so replies of 1.5 and 2.5 both
                ' become 2 and preview, while 0.5 becomes 0 and does nothing.
                Case 1
                    ' The copy count is the PrintCopies setting through Val and CInt, e.g. "2"
                    ' prints two copies.
                    myReport.PrintToPrinter(CInt(Val(AppSettings.PrintCopies)), False, 0, 0)
                Case 2
                    My.Forms.ReportConfig.CrystalViewer.ReportSource = myReport
                    My.Forms.ReportConfig.CrystalViewer.Refresh()
                    My.Forms.ReportConfig.Show()
            End Select
        End If
        ' This export runs after printing or preview, whatever pdf and Debug were, and it also
        ' sets the viewer's source to this report.
        If sendToStamp Then
            If Not Directory.Exists("") Then
                Directory.CreateDirectory(Application.StartupPath & "")
            End If
            Dim exportFile As String = Application.StartupPath & "" & CodePrefixBox.Text & "" & type & ""
            My.Forms.ReportConfig.CrystalViewer.ReportSource = myReport
            My.Forms.ReportConfig.CrystalViewer.Refresh()
            myReport.ExportToDisk(ExportFormatType.PortableDocFormat, exportFile)
        End If
        ' A report still shown by the viewer must stay open, so only a report the viewer does not
        ' hold is closed and disposed.
        If My.Forms.ReportConfig.CrystalViewer.ReportSource IsNot myReport Then
            myReport.Close()
            myReport.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order and each failure shows a message, focuses the offending control and
    ''' stops; only a fully valid entry is saved, followed by clearing inputs, reloading the grid
    ''' and details, and an optional message.
    ''' </summary>
    Private Sub OnSaveClick(ByVal sender As Object, ByVal e As EventArgs)
        If ChoiceBox02.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            ChoiceBox02.Focus()
            Exit Sub
        End If
        ' Val turns non-numeric text into 0, so "abc" is rejected here while "12abc" passes as 12.
        If Val(BalanceBox.Text) = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            BalanceBox.Focus()
            Exit Sub
        End If
        If ChoiceBox02.SelectedIndex = -1 And Val(BalanceBox.Text) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            ChoiceBox02.Focus()
            Exit Sub
        End If
        _sqlText = "" & Val(Label16.Text)
        TBpriz.Text = CStr(DbHelper.get_data(_sqlText))
        ' When BalanceCheckMode matches, the amount may not exceed the value just fetched into
        ' TBpriz, e.g. 150 against 100 is rejected and 100 against 100 passes.
        If AppSettings.BalanceCheckMode = "" AndAlso Val(BalanceBox.Text) > Val(TBpriz.Text) Then
            MsgBox("", MsgBoxStyle.Information)
            BalanceBox.Focus()
            Exit Sub
        End If
        Dim dateRange As String = ""
        ' The configured period start and end, both formatted with DateFormat, are joined into one
        ' string for SaveItemLines.
        dateRange = "" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & ""
        Dim categoryId As Integer = LookupIdByCode("")
        ' A category id of 0 is treated as not found and stops before anything is saved.
        If categoryId = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        SaveItemLines(CInt(Val(Label16.Text)), categoryId, InputBox17.Text, dateRange, DatePicker09.Text)
        MsgBox("", MsgBoxStyle.Information)
        BalanceBox.Clear()
        InputBox23.Clear()
        ' RunReport reloads the grid for the current Label16 id before focus moves to it and the
        ' details are reloaded.
        RunReport(AppSettings.DefaultFilter, CInt(Val(Label16.Text)))
        GridControl2.Focus()
        LoadRecordDetails()
        ' The message is built only after a successful save, so TBpriz still holds the value
        ' fetched above.
        If AppSettings.SendMessageMode = "" Then
            PrepareDocumentText()
        End If
    End Sub

    ''' <summary>
    ''' Fills the _lookupValue template with form values, then sends it with the lookup column value
    ''' and the Label16 id, asking for confirmation first when ConfirmMessageMode matches.
    ''' </summary>
    Public Sub PrepareDocumentText()
        ' A column value of Nothing ends the method first; otherwise Or evaluates all three
        ' conditions. Sending continues only for a 10-character numeric value.
        If AccountLookup.GetColumnValue("") Is Nothing OrElse (Not Len(AccountLookup.GetColumnValue("").ToString()) = 10 Or Not IsNumeric(AccountLookup.GetColumnValue("")) Or AccountLookup.GetColumnValue("").ToString().Contains("")) Then
            Exit Sub
        End If
        ' Strings are immutable, so rewriting _messageText leaves the _lookupValue template intact
        ' for the next call.
        _messageText = _lookupValue
        ' Each pass resolves the first marker, and Replace substitutes every occurrence of it, so
        ' a repeated placeholder costs one pass. The loop ends when no marker remains, or at a
        ' marker that matches no Case below.
        Do While _messageText.Contains("")
            ' Both slices come from the first opening and closing markers: with the opening marker
            ' at index 5 and the closing at 10, fieldName is Substring(6, 4) and placeholder
            ' Substring(5, 6); a closing marker before the opening one gives a negative length and
            ' Substring throws.
            Dim fieldName As String = _messageText.Substring(_messageText.IndexOf("") + 1, _messageText.IndexOf("") - _messageText.IndexOf("") - 1)
            Dim placeholder As String = _messageText.Substring(_messageText.IndexOf(""), _messageText.IndexOf("") - _messageText.IndexOf("") + 1)
            Select Case placeholder
                Case ""
                    _messageText = _messageText.Replace(placeholder, AppSettings.HeaderLine1)
                Case ""
                    _messageText = _messageText.Replace(placeholder, InputBox17.Text)
                Case ""
                    _messageText = _messageText.Replace(placeholder, CodePrefixBox.Text)
                Case ""
                    _messageText = _messageText.Replace(placeholder, GrossBox.Text)
                Case ""
                    _messageText = _messageText.Replace(placeholder, TBpriz.Text)
                Case ""
                    _messageText = _messageText.Replace(placeholder, DepthBox.Text)
                Case ""
                    _messageText = _messageText.Replace(placeholder, DatePicker08.Text)
                Case ""
                    _messageText = _messageText.Replace(placeholder, AccountLookup.Text)
                ' Any markers left at this point, from the unmatched one onward, remain in the
                ' text that is sent.
                Case Else
                    Exit Do
            End Select
        Loop
        ' In confirm mode the recipient and text are shown first, and sending happens only on Yes;
        ' otherwise sending is immediate.
        If AppSettings.ConfirmMessageMode = "" Then
            MsgBox("" & AccountLookup.GetColumnValue("") & "" & "" & _messageText, MsgBoxStyle.OkOnly)
            If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                AppSettings.SendTextMessage(CStr(AccountLookup.GetColumnValue("")), _messageText, CInt(Val(Label16.Text)), "")
            End If
        Else
            AppSettings.SendTextMessage(CStr(AccountLookup.GetColumnValue("")), _messageText, CInt(Val(Label16.Text)), "")
        End If
    End Sub

    Private Sub OnViewDetailClick(ByVal sender As Object, ByVal e As EventArgs)
        ' With zero or several rows selected nothing happens; the focused cell is compared with
        ' the Label16 id as a late-bound comparison of an Object against a Double.
        If GridView2.SelectedRowsCount = 1 Then
            If GridView2.GetFocusedRowCellValue("") = Val(Label16.Text) Then
                PrintReport(CInt(Val(Label16.Text)), AppSettings.DetailReportName)
            Else
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub OnEditRowClick(ByVal sender As Object, ByVal e As EventArgs)
        If GridView2.SelectedRowsCount = 1 Then
            If GridView2.GetFocusedRowCellValue("") = Val(Label16.Text) Then
                ' This and OnDeleteRowClick run the same checks and call ExportReport with the
                ' same report, differing only in the final False versus True.
                ExportReport(CInt(Val(Label16.Text)), AppSettings.ExportReportName, False)
            Else
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub OnDeleteRowClick(ByVal sender As Object, ByVal e As EventArgs)
        If GridView2.SelectedRowsCount = 1 Then
            If GridView2.GetFocusedRowCellValue("") = Val(Label16.Text) Then
                ExportReport(CInt(Val(Label16.Text)), AppSettings.ExportReportName, True)
            Else
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub OnClearAllClick(ByVal sender As Object, ByVal e As EventArgs)
        ' After confirmation, the two statements run only when the Label16 query returns 0; the
        ' first uses the _idLabel id, the second the Label16 id, and the grid is then reloaded
        ' with id 0.
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            _sqlText = "" & Val(Label16.Text)
            If DbHelper.get_data(_sqlText) = 0 Then
                _sqlText = "" & Val(_idLabel.Text)
                DbHelper.execute_query(_sqlText)
                _sqlText = "" & Val(Label16.Text)
                DbHelper.execute_query(_sqlText)
                RunReport(AppSettings.DefaultFilter, 0)
                ResetFields()
            Else
                ' When the query returns anything but 0 nothing is executed, yet the fields are
                ' still reset.
                MsgBox("", MsgBoxStyle.Information)
                ResetFields()
            End If
        End If
    End Sub

    Private Sub OnPrintRowClick(ByVal sender As Object, ByVal e As EventArgs)
        If GridView2.SelectedRowsCount = 1 Then
            If GridView2.GetFocusedRowCellValue("") = Val(Label16.Text) Then
                ShowReport(CInt(Val(Label16.Text)), AppSettings.ShowReportName)
            Else
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As EventArgs)
        RecalculateBalances()
    End Sub

    Private Sub OnResetClick(ByVal sender As Object, ByVal e As EventArgs)
        RecalculateSecondaryTotals()
    End Sub

    Private Sub OnExportFileClick(ByVal sender As Object, ByVal e As EventArgs)
        ' The dialog is disposed whether or not a file was chosen, and the Excel export appends
        ' text to the chosen name.
        Dim saveDialog As New SaveFileDialog
        If saveDialog.ShowDialog() = DialogResult.OK Then
            GridView2.ExportToXls(saveDialog.FileName & "")
        End If
        saveDialog.Dispose()
    End Sub

    Private Sub OnPrintMainClick(ByVal sender As Object, ByVal e As EventArgs)
        If GridView2.SelectedRowsCount <> 1 Then
            Exit Sub
        End If
        ' Rows 0 to 3 of the fetched table form the prompt and supply the type passed to
        ' PrintReport, so fewer than four rows makes the prompt throw; the default reply is "1",
        ' one reply per row prints that row, another prints all four in order, and anything else
        ' shows a message.
        If GridView2.GetFocusedRowCellValue("") = Val(_idLabel.Text) Then
            Dim ds As New DataSet
            _sqlText = ""
            DbHelper.fill_dataset(_sqlText, ds)
            Dim choice As String = InputBox(CStr("" & ds.Tables(0).Rows(0)("") & "" & "" & ds.Tables(0).Rows(1)("") & "" & "" & ds.Tables(0).Rows(2)("") & "" & "" & ds.Tables(0).Rows(3)("") & "" & ""), "", CStr(1), -1, -1)
            Select Case choice
                Case ""
                    ' Debug False with pdf True means, on the Crystal path, a viewer preview
                    ' rather than a printer job; sendToStamp is False, so nothing is exported.
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(0)("")), False)
                Case ""
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(1)("")), False)
                Case ""
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(2)("")), False)
                Case ""
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(3)("")), False)
                Case ""
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(0)("")), False)
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(1)("")), False)
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(2)("")), False)
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(3)("")), False)
                Case Else
                    MsgBox("", MsgBoxStyle.Information)
            End Select
        Else
            MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub OnPrintDetailClick(ByVal sender As Object, ByVal e As EventArgs)
        If GridView2.SelectedRowsCount <> 1 Then
            Exit Sub
        End If
        If GridView2.GetFocusedRowCellValue("") = Val(_idLabel.Text) Then
            Dim ds As New DataSet
            _sqlText = ""
            DbHelper.fill_dataset(_sqlText, ds)
            Dim choice As String = InputBox(CStr("" & ds.Tables(0).Rows(0)("") & "" & "" & ds.Tables(0).Rows(1)("") & "" & "" & ds.Tables(0).Rows(2)("") & "" & "" & ds.Tables(0).Rows(3)("") & "" & ""), "", CStr(1), -1, -1)
            Select Case choice
                Case ""
                    ' The only difference from OnPrintMainClick is Debug True, which on the
                    ' Crystal path sends one copy straight to the printer.
                    PrintReport(CInt(Val(_idLabel.Text)), True, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(0)("")), False)
                Case ""
                    PrintReport(CInt(Val(_idLabel.Text)), True, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(1)("")), False)
                Case ""
                    PrintReport(CInt(Val(_idLabel.Text)), True, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(2)("")), False)
                Case ""
                    PrintReport(CInt(Val(_idLabel.Text)), True, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(3)("")), False)
                Case ""
                    PrintReport(CInt(Val(_idLabel.Text)), True, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(0)("")), False)
                    PrintReport(CInt(Val(_idLabel.Text)), True, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(1)("")), False)
                    PrintReport(CInt(Val(_idLabel.Text)), True, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(2)("")), False)
                    PrintReport(CInt(Val(_idLabel.Text)), True, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(3)("")), False)
                Case Else
                    MsgBox("", MsgBoxStyle.Information)
            End Select
        Else
            MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub OnPrintBalanceClick(ByVal sender As Object, ByVal e As EventArgs)
        If GridView2.SelectedRowsCount <> 1 Then
            Exit Sub
        End If
        If GridView2.GetFocusedRowCellValue("") = Val(_idLabel.Text) Then
            Dim ds As New DataSet
            _sqlText = ""
            DbHelper.fill_dataset(_sqlText, ds)
            Dim choice As String = InputBox(CStr("" & ds.Tables(0).Rows(0)("") & "" & "" & ds.Tables(0).Rows(1)("") & "" & "" & ds.Tables(0).Rows(2)("") & "" & "" & ds.Tables(0).Rows(3)("") & "" & ""), "", CStr(1), -1, -1)
            Select Case choice
                Case ""
                    ' The only difference from OnPrintMainClick is sendToStamp True, so each
                    ' printed type is also exported as a PDF.
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(0)("")), True)
                Case ""
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(1)("")), True)
                Case ""
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(2)("")), True)
                Case ""
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(3)("")), True)
                Case ""
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(0)("")), True)
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(1)("")), True)
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(2)("")), True)
                    PrintReport(CInt(Val(_idLabel.Text)), False, True, AppSettings.ReceiptReportName, CStr(ds.Tables(0).Rows(3)("")), True)
                Case Else
                    MsgBox("", MsgBoxStyle.Information)
            End Select
        Else
            MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As CancelEventArgs)
        ' Totals are recalculated on closing; e.Cancel is left untouched, so closing is never
        ' stopped here.
        RecalculateBalances()
    End Sub

    Private Sub OnUndoKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' AndAlso short-circuits, so the confirmation appears only for the Z key with an amount
        ' above 0; modifier keys are not checked.
        If e.KeyCode = Keys.Z AndAlso Val(AmountTextBox.Text) > 0 AndAlso MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            _sqlText = "" & Val(Label16.Text)
            DbHelper.execute_query(_sqlText)
            ResetFields()
            ' The grid is reloaded with id 0 after the statement for the Label16 id runs and the
            ' fields are reset.
            RunReport(AppSettings.DefaultFilter, 0)
        End If
    End Sub

    Private Sub OnMarkAquamarineClick(ByVal sender As Object, ByVal e As EventArgs)
        ' CallByName sets a property on the sender by name at run time; a sender without a
        ' settable property of that name that accepts a Color throws.
        CallByName(sender, "", CallType.Set, Color.Aquamarine)
    End Sub

    Private Sub OnMarkWhiteClick(ByVal sender As Object, ByVal e As EventArgs)
        CallByName(sender, "", CallType.Set, Color.White)
    End Sub

    Private Sub ValidateOnClosing(ByVal sender As Object, ByVal e As CancelEventArgs)
        ' A blank code shows a message and takes focus back; otherwise DuplicateCheckMode,
        ' upper-cased, picks a code check or a name check, and e.Cancel is never set, so
        ' validation always continues.
        If Trim(CodePrefixBox.Text) <> "" Then
            If UCase(AppSettings.DuplicateCheckMode) = "" Then
                If CodeExists() Then
                    MsgBox("", MsgBoxStyle.Information)
                End If
            ElseIf NameExists() Then
                MsgBox("", MsgBoxStyle.Information)
            End If
        Else
            MsgBox("", MsgBoxStyle.Information)
            CodePrefixBox.Focus()
        End If
    End Sub

    Private Sub OnShowHelpClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Passes the grid view and this form to the shared help routine.
        AppSettings.ShowGridHelp(GridView2, "", Me)
    End Sub
End Class

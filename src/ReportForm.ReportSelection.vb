Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class ReportForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads a Crystal report file and points every table at the configured SQL Server database. It
    ''' filters records to the date range in the two pickers, and optionally to the category in
    ''' CategoryComboBox. It then fills the FromDate, ToDate and UserName parameters and shows the
    ''' result in the viewer on the ReportConfig form. The steps run in a fixed order: load,
    ''' connection settings, selection formula, refresh, per-table logon, parameters, and only then
    ''' hand-off to the viewer.
    ''' </summary>
    Public Sub ShowReport()
        Dim Report As New ReportDocument()
        Dim LogOnInfos As New TableLogOnInfos()
        Dim LogOnInfo As New TableLogOnInfo()
        Dim ConnInfo As New ConnectionInfo()
        ' The report folder is the startup path with its last nine characters cut off. For
        ' example, "C:\App\bin\Debug" (16 characters) becomes the first 7, "C:\App\", and the file
        ' name is appended to that. A startup path shorter than nine characters makes the length
        ' negative, and Strings.Left then throws ArgumentException.
        Report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & [Module].up(Of String)(318138807UI))
        '
        ConnInfo.ServerName = AppSettings.ServerName
        ' One ConnectionInfo is built here and later given to every table of the report, so all
        ' tables use the same server, database, user and password.
        ConnInfo.DatabaseName = AppSettings.DatabaseName
        ConnInfo.UserID = "sqlServer"
        ConnInfo.Password = AppSettings.DatabasePassword
        '
        Dim query As String = Nothing
        ' The category clause is added only when the combo text differs from the compared string.
        ' Otherwise query stays Nothing, and the & concatenation below treats Nothing as an empty
        ' string, so the formula simply ends without a category part.
        If CategoryComboBox.Text <> [Module].uq(Of String)(815141563UI) Then
            query = [Module].uq(Of String)(1550166229UI) & CategoryComboBox.Text & [Module].us(Of String)(1117547850UI)
        End If
        ' The two dates are turned into text with AppSettings.DateFormat before they go into the
        ' formula. Changing that format setting therefore changes how the report engine reads the
        ' date bounds. The optional category clause is appended last, after the closing piece of
        ' the date range.
        Report.RecordSelectionFormula = [Module].ur(Of String)(828659368UI) & Format(FromDatePicker.Value, AppSettings.DateFormat) & [Module].up(Of String)(900190278UI) & Format(ToDatePicker.Value, AppSettings.DateFormat) & [Module].up(Of String)(3937404408UI) & query
        ' Refresh runs after the selection formula is set and before the per-table logon below.
        Report.Refresh()
        ' The loop reuses each table's own LogOnInfo and swaps only its ConnectionInfo.
        ' ApplyLogOnInfo then pushes the edited settings back onto that table; a report with no
        ' tables skips the loop.
        For Each reportTable As Table In Report.Database.Tables
            LogOnInfo = reportTable.LogOnInfo
            LogOnInfo.ConnectionInfo = ConnInfo
            reportTable.ApplyLogOnInfo(LogOnInfo)
        Next
        '
        Dim ParamValues As New ParameterValues()
        ' A single ParameterDiscreteValue object is reused for all three parameters. Its Value is
        ' overwritten before each field's values are cleared, refilled and applied, so each
        ' ApplyCurrentValues call sees the value set just before it.
        Dim DiscreteValue As New ParameterDiscreteValue()
        Dim ParamFields As New ParameterFields()
        DiscreteValue.Value = FromDatePicker.Value
        ' The report must define a parameter named FromDate, and likewise ToDate and UserName
        ' below. The lookups are by exact name.
        Dim FromField As ParameterFieldDefinition = Report.DataDefinition.ParameterFields("FromDate")
        ' The ParameterValues created above is replaced by the field's own CurrentValues. Clear
        ' followed by Add leaves exactly one discrete value for the field.
        ParamValues = FromField.CurrentValues
        ParamValues.Clear()
        ParamValues.Add(DiscreteValue)
        FromField.ApplyCurrentValues(ParamValues)
        DiscreteValue.Value = ToDatePicker.Value
        Dim ToField As ParameterFieldDefinition = Report.DataDefinition.ParameterFields("ToDate")
        ParamValues = ToField.CurrentValues
        ParamValues.Clear()
        ParamValues.Add(DiscreteValue)
        ToField.ApplyCurrentValues(ParamValues)
        ' UserName takes the signed-in user name from AppSettings rather than a control on this
        ' form.
        DiscreteValue.Value = AppSettings.UserName
        Dim UserField As ParameterFieldDefinition = Report.DataDefinition.ParameterFields("UserName")
        ParamValues = UserField.CurrentValues
        ParamValues.Clear()
        ParamValues.Add(DiscreteValue)
        UserField.ApplyCurrentValues(ParamValues)
        'Hiện Form lên
        ReleaseViewerReport()
        ' The viewer receives the report only after all parameters have been applied to it, and
        ' ReleaseViewerReport runs first.
        My.Forms.ReportConfig.CrystalViewer.ReportSource = Report
        My.Forms.ReportConfig.CrystalViewer.Refresh()
        ' ParamFields is an empty collection: nothing is added to it anywhere in this method. The
        ' parameter values the report uses are the ones applied to its own definitions above.
        My.Forms.ReportConfig.CrystalViewer.ParameterFieldInfo = ParamFields
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' Does the same work as ShowReport with two differences. The report file name is built from
    ''' reportName, placed between two fixed pieces. And query starts as an empty string instead of
    ''' Nothing, which gives the same formula when no category clause is added.
    ''' </summary>
    Public Sub ShowFilteredReport(ByVal reportName As String)
        Dim Report As New ReportDocument()
        Dim LogOnInfos As New TableLogOnInfos()
        Dim LogOnInfo As New TableLogOnInfo()
        Dim ConnInfo As New ConnectionInfo()
        ' Same nine-character trim of the startup path as in ShowReport, so both methods resolve
        ' report files against the same base folder.
        Report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & [Module].us(Of String)(3088968743UI) & reportName & [Module].uq(Of String)(423201346UI))
        '
        ConnInfo.ServerName = AppSettings.ServerName
        ConnInfo.DatabaseName = AppSettings.DatabaseName
        ConnInfo.UserID = "sqlServer"
        ConnInfo.Password = AppSettings.DatabasePassword
        '
        Dim query As String = ""
        ' As in ShowReport, the category clause is added only when the combo text differs from the
        ' compared string; otherwise the formula ends after the date range.
        If CategoryComboBox.Text <> [Module].up(Of String)(3194646644UI) Then
            query = [Module].ut(Of String)(30165318UI) & CategoryComboBox.Text & [Module].uq(Of String)(4205212208UI)
        End If
        ' The date bounds use AppSettings.DateFormat, exactly as in ShowReport, so both report
        ' paths read the range in the same way.
        Report.RecordSelectionFormula = [Module].ur(Of String)(187331390UI) & Format(FromDatePicker.Value, AppSettings.DateFormat) & [Module].up(Of String)(2285786153UI) & Format(ToDatePicker.Value, AppSettings.DateFormat) & [Module].ut(Of String)(2443881117UI) & query
        Report.Refresh()
        ' Every table in the loaded report gets the shared ConnectionInfo before any parameter is
        ' set.
        For Each reportTable As Table In Report.Database.Tables
            LogOnInfo = reportTable.LogOnInfo
            LogOnInfo.ConnectionInfo = ConnInfo
            reportTable.ApplyLogOnInfo(LogOnInfo)
        Next
        '
        Dim ParamValues As New ParameterValues()
        Dim DiscreteValue As New ParameterDiscreteValue()
        Dim ParamFields As New ParameterFields()
        DiscreteValue.Value = FromDatePicker.Value
        ' The parameter names FromDate, ToDate and UserName must exist in the report named by
        ' reportName as well.
        Dim FromField As ParameterFieldDefinition = Report.DataDefinition.ParameterFields("FromDate")
        ParamValues = FromField.CurrentValues
        ParamValues.Clear()
        ParamValues.Add(DiscreteValue)
        FromField.ApplyCurrentValues(ParamValues)
        DiscreteValue.Value = ToDatePicker.Value
        Dim ToField As ParameterFieldDefinition = Report.DataDefinition.ParameterFields("ToDate")
        ParamValues = ToField.CurrentValues
        ParamValues.Clear()
        ParamValues.Add(DiscreteValue)
        ToField.ApplyCurrentValues(ParamValues)
        DiscreteValue.Value = AppSettings.UserName
        Dim UserField As ParameterFieldDefinition = Report.DataDefinition.ParameterFields("UserName")
        ParamValues = UserField.CurrentValues
        ParamValues.Clear()
        ParamValues.Add(DiscreteValue)
        UserField.ApplyCurrentValues(ParamValues)
        'Hiện Form lên
        ReleaseViewerReport()
        ' The viewer is reused on the ReportConfig form. ReleaseViewerReport runs before the new
        ' ReportDocument is assigned to it.
        My.Forms.ReportConfig.CrystalViewer.ReportSource = Report
        My.Forms.ReportConfig.CrystalViewer.Refresh()
        My.Forms.ReportConfig.CrystalViewer.ParameterFieldInfo = ParamFields
        My.Forms.ReportConfig.Show()
    End Sub

#Region "Form Load"
    Private Sub OnFormLoad(sender As Object, e As EventArgs)
        ' Picks the row of the first RoleData table at the index selected in the session form's
        ' CurrentRole control and reads one column as text. A selected index of -1 or beyond the
        ' row count makes Rows(...) throw, and a DBNull cell makes CStr throw.
        _accountKey = CStr(AppSettings.RoleData.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)([Module].us(Of String)(3603343731UI)))
        ' _customerKey holds the start date as text in the configured date format, while the
        ' pickers below receive the DateTime values themselves.
        _customerKey = Format(AppSettings.StartDate, AppSettings.DateFormat)
        FromDatePicker.Value = AppSettings.StartDate
        ToDatePicker.Value = AppSettings.EndDate
        ' Suggestions and auto-append come from the combo's own item list, so typed text is
        ' completed only to existing entries.
        AccountComboBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        AccountComboBox.AutoCompleteSource = AutoCompleteSource.ListItems
        ' Rebuilds the grid as six fixed rows, each labelled in its first cell. Rows(Rows.Count -
        ' 1) addresses the row just added only while the grid keeps no trailing new-row
        ' placeholder.
        ResultsGrid.Rows.Clear()
        ResultsGrid.Rows.Add()
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells(0).Value = [Module].us(Of String)(4053309619UI)
        ResultsGrid.Rows.Add()
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells(0).Value = [Module].up(Of String)(4285947885UI)
        ResultsGrid.Rows.Add()
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells(0).Value = [Module].us(Of String)(2233167294UI)
        ResultsGrid.Rows.Add()
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells(0).Value = [Module].uq(Of String)(819729561UI)
        ResultsGrid.Rows.Add()
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells(0).Value = [Module].ut(Of String)(965253694UI)
        ResultsGrid.Rows.Add()
        ResultsGrid.Rows(ResultsGrid.Rows.Count - 1).Cells(0).Value = [Module].uq(Of String)(2664498578UI)
    End Sub
#End Region

    ''' <summary>
    ''' Clicking a cell and pressing a key in the page grid both go through RefreshRowState, so
    ''' either way of moving between rows is handled the same.
    ''' </summary>
    Private Sub OnPageGridCellClick(sender As Object, e As DataGridViewCellEventArgs)
        RefreshRowState()
    End Sub

    Private Sub OnPageGridKeyDown(sender As Object, e As KeyEventArgs)
        RefreshRowState()
    End Sub

    ''' <summary>
    ''' Right arrow moves focus to _resultGrid, and D jumps to the start-date picker. Other keys are
    ''' ignored.
    ''' </summary>
    Private Sub OnPageKeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Right
                _resultGrid.Focus()
            Case Keys.D
                FromDatePicker.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Left arrow returns focus to ResultsGrid. Right arrow moves to AccountComboBox only when the
    ''' current row of _resultGrid matches one of the four listed values. D goes to the start-date
    ''' picker.
    ''' </summary>
    Private Sub OnDetailKeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Left
                ResultsGrid.Focus()
            Case Keys.Right
                ' Stops here when _resultGrid has no current row, so the cell reads below always
                ' have a row to work on.
                If _resultGrid.CurrentRow Is Nothing Then Exit Sub
                ' Or is not short-circuiting, so all four comparisons are evaluated, and each cell
                ' must exist by name. Three of them test the same column; the third tests a
                ' different column.
                If _resultGrid.CurrentRow.Cells([Module].uq(Of String)(1781766891UI)).Value = [Module].up(Of String)(1290081603UI) _
                    Or _resultGrid.CurrentRow.Cells([Module].uq(Of String)(1781766891UI)).Value = [Module].ur(Of String)(2721364621UI) _
                    Or _resultGrid.CurrentRow.Cells([Module].up(Of String)(3773516516UI)).Value = [Module].up(Of String)(2665340516UI) _
                    Or _resultGrid.CurrentRow.Cells([Module].uq(Of String)(1781766891UI)).Value = [Module].uq(Of String)(4096472091UI) _
                    Then
                    AccountComboBox.Focus()
                End If
            Case Keys.D
                FromDatePicker.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Hides the filter panel when focus leaves this control for anything other than _resultGrid.
    ''' Moving between the two grids keeps the panel open.
    ''' </summary>
    Private Sub OnDetailLeave(sender As Object, e As EventArgs)
        If Not _resultGrid.Focused Then
            FilterPanel.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Cell clicks and key presses in the result grid both end in UpdatePanelVisibility.
    ''' </summary>
    Private Sub OnResultCellClick(sender As Object, e As DataGridViewCellEventArgs)
        UpdatePanelVisibility()
    End Sub

    Private Sub OnResultKeyDown(sender As Object, e As KeyEventArgs)
        UpdatePanelVisibility()
    End Sub

    ''' <summary>
    ''' Responds to a click in the detail grid by branching on the category cell of ResultsGrid's
    ''' current row, then on a status cell of _resultGrid's current row. Depending on the match it
    ''' opens a child form, shows the filter panel, or moves focus to a date picker. A value that
    ''' matches no branch does nothing. The comparisons are on Object values, so they are resolved
    ''' at run time.
    ''' </summary>
    Private Sub OnDetailCellClick(sender As Object, e As DataGridViewCellEventArgs)
        Dim ActionCategory As Object = ResultsGrid.CurrentRow.Cells([Module].up(Of String)(756976310UI)).Value
        If ActionCategory = [Module].ut(Of String)(1909590041UI) Then
            Dim StatusNotification As Object = _resultGrid.CurrentRow.Cells([Module].ut(Of String)(445778681UI)).Value
            ' This status opens ListingForm as an MDI child of the session form and hides the
            ' filter panel first. The four statuses below instead show the panel and put the
            ' cursor in the account combo.
            If StatusNotification = [Module].up(Of String)(1877610338UI) Then
                FilterPanel.Visible = False
                My.Forms.ListingForm.MdiParent = My.Forms.SessionInfo
                My.Forms.ListingForm.Show()
            ElseIf StatusNotification = [Module].ut(Of String)(3544088932UI) _
                OrElse StatusNotification = [Module].uq(Of String)(788388601UI) _
                OrElse StatusNotification = [Module].ur(Of String)(3959175527UI) _
                OrElse StatusNotification = [Module].uq(Of String)(4096472091UI) Then
                FilterPanel.Visible = True
                AccountComboBox.Focus()
            End If
        ElseIf ActionCategory = [Module].us(Of String)(118808242UI) Then
            Dim StatusTransport As Object = _resultGrid.CurrentRow.Cells([Module].up(Of String)(3773516516UI)).Value
            ' All six transport statuses lead to the same action, so any of them moves focus to
            ' the start-date picker.
            If StatusTransport = [Module].ut(Of String)(4143344007UI) Then
                FromDatePicker.Focus()
            ElseIf StatusTransport = [Module].us(Of String)(2030208399UI) Then
                FromDatePicker.Focus()
            ElseIf StatusTransport = [Module].ut(Of String)(4083956877UI) Then
                FromDatePicker.Focus()
            ElseIf StatusTransport = [Module].up(Of String)(2293384483UI) Then
                FromDatePicker.Focus()
            ElseIf StatusTransport = [Module].us(Of String)(1377106571UI) Then
                FromDatePicker.Focus()
            ElseIf StatusTransport = [Module].up(Of String)(1376576464UI) Then
                FromDatePicker.Focus()
            End If
        ElseIf ActionCategory = [Module].ur(Of String)(82762031UI) Then
            ' This category is the only one that focuses ReportDatePicker, the date used by the
            ' text-file exports in OnActionButtonClick.
            ReportDatePicker.Focus()
        ElseIf ActionCategory = [Module].us(Of String)(185057434UI) Then
            FromDatePicker.Focus()
        ElseIf ActionCategory = [Module].uq(Of String)(13443788UI) Then
            FromDatePicker.Focus()
        ElseIf ActionCategory = [Module].us(Of String)(10528089UI) Then
            FromDatePicker.Focus()
        ElseIf ActionCategory = [Module].ur(Of String)(4131807088UI) Then
            FromDatePicker.Focus()
        ElseIf ActionCategory = [Module].ur(Of String)(4294787866UI) Then
            Dim StatusDocument As Object = _resultGrid.CurrentRow.Cells([Module].uq(Of String)(1781766891UI)).Value
            ' Show and then Activate brings DetailEntryForm to the front even when it is already
            ' open behind other MDI children.
            If StatusDocument = [Module].up(Of String)(2302486313UI) Then
                My.Forms.DetailEntryForm.MdiParent = My.Forms.SessionInfo
                My.Forms.DetailEntryForm.Show()
                My.Forms.DetailEntryForm.Activate()
            ElseIf StatusDocument = [Module].up(Of String)(250639771UI) Then
                FromDatePicker.Focus()
            End If
        End If
    End Sub

    Public Sub ResetState()
    End Sub

    Private Sub OnEditKeyDown(sender As Object, e As KeyEventArgs)
        ' Only the E key starts the export; every other key passes through untouched.
        If e.KeyCode = Keys.E Then
            ExportToExcel()
        End If
    End Sub

    ''' <summary>
    ''' Main action button. The category in ResultsGrid's current row chooses a family of reports.
    ''' The status in _resultGrid's current row chooses the report, and OwnerComboBox.Text often
    ''' picks between a Crystal preview and a file export. Missing rows or required inputs stop the
    ''' action with a message and usually move focus to the control to fix.
    ''' </summary>
    Private Sub OnActionButtonClick(sender As Object, e As EventArgs)
        ' Without a selected category row nothing can be chosen, so the user is told and the
        ' method ends.
        If ResultsGrid.CurrentRow Is Nothing Then
            MsgBox([Module].up(Of String)(1007359063UI), MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim ActionCategory As Object = ResultsGrid.CurrentRow.Cells([Module].us(Of String)(1829266641UI)).Value
        If ActionCategory = [Module].up(Of String)(3646734340UI) Then
            ' Each category that reads _resultGrid checks for its current row first, because the
            ' status cells below would otherwise be read from Nothing.
            If _resultGrid.CurrentRow Is Nothing Then
                MsgBox([Module].us(Of String)(3683807698UI), MsgBoxStyle.Information)
                Exit Sub
            End If
            Dim StatusNotification As Object = _resultGrid.CurrentRow.Cells([Module].ut(Of String)(445778681UI)).Value
            If StatusNotification = [Module].ur(Of String)(3169815121UI) Then
                My.Forms.ListingForm.MdiParent = My.Forms.SessionInfo
                My.Forms.ListingForm.Show()
            ElseIf StatusNotification = [Module].ut(Of String)(3544088932UI) Then
                ExportCheckedRowsToFile()
            ElseIf StatusNotification = [Module].uq(Of String)(788388601UI) Then
                PreviewSelectedReport()
            ElseIf StatusNotification = [Module].ur(Of String)(3959175527UI) Then
                PreviewDateRangeReport()
            End If
        ElseIf ActionCategory = [Module].ut(Of String)(1714785814UI) Then
            If _resultGrid.CurrentRow Is Nothing Then
                MsgBox([Module].ut(Of String)(2421617526UI), MsgBoxStyle.Information)
                Exit Sub
            End If
            Dim StatusTransport As Object = _resultGrid.CurrentRow.Cells([Module].us(Of String)(33342547UI)).Value
            If StatusTransport = [Module].us(Of String)(2996130093UI) Then
                ' For this status the owner combo decides the output: one value previews the
                ' report with ShowReport, another writes the detail text report. Any other owner
                ' text does nothing.
                Select Case OwnerComboBox.Text
                    Case [Module].ut(Of String)(228710863UI)
                        ShowReport()
                    Case [Module].us(Of String)(2798786290UI)
                        ExportDetailTextReport()
                End Select
            ElseIf StatusTransport = [Module].uq(Of String)(3350364943UI) Then
                Select Case OwnerComboBox.Text
                    Case [Module].uq(Of String)(2665451821UI)
                        ShowCrystalReport([Module].ur(Of String)(3111035163UI))
                    Case [Module].ut(Of String)(4141490902UI)
                        ExportSummaryTextReport()
                End Select
            ElseIf StatusTransport = [Module].ut(Of String)(4083956877UI) Then
                Select Case OwnerComboBox.Text
                    Case [Module].ut(Of String)(228710863UI)
                        ShowCrystalReport([Module].ut(Of String)(1117357513UI))
                    Case [Module].up(Of String)(29589805UI)
                        ExportDetailReport()
                End Select
            ElseIf StatusTransport = [Module].ut(Of String)(905866564UI) Then
                Select Case OwnerComboBox.Text
                    Case [Module].uq(Of String)(2665451821UI)
                        ShowCrystalReport([Module].us(Of String)(3916599916UI))
                    Case [Module].ur(Of String)(3354492888UI)
                        ExportSummaryReport()
                End Select
            ElseIf StatusTransport = [Module].ut(Of String)(1850202911UI) Then
                ' Here only one owner value has an action; any other owner text leaves the button
                ' without effect.
                If OwnerComboBox.Text = [Module].ur(Of String)(3645260177UI) Then
                    ShowCrystalReport([Module].us(Of String)(1207401909UI))
                End If
            ElseIf StatusTransport = [Module].uq(Of String)(159662915UI) Then
                Select Case OwnerComboBox.Text
                    Case [Module].up(Of String)(1916219554UI)
                        ShowCrystalReport()
                    Case [Module].us(Of String)(2798786290UI)
                        ExportTextReport()
                End Select
            ElseIf StatusTransport = [Module].uq(Of String)(3724193543UI) Then
                ' SelectedIndex is -1 when no list item is chosen, including when text was typed
                ' that matches no item. The filtered report needs a real category, since
                ' ShowFilteredReport builds its clause from the combo text.
                If CategoryComboBox.SelectedIndex = -1 Then
                    MsgBox([Module].ur(Of String)(2006676874UI), MsgBoxStyle.Information)
                    CategoryComboBox.Focus()
                    Exit Sub
                End If
                Select Case OwnerComboBox.Text
                    Case [Module].us(Of String)(2924879173UI)
                        ' ShowFilteredReport loads the report file named by this string, with the
                        ' same date range and category filtering as ShowReport.
                        ShowFilteredReport([Module].ur(Of String)(4116789647UI))
                    Case [Module].us(Of String)(2798786290UI)
                        ExportDetailedReport()
                End Select
            ElseIf StatusTransport = [Module].uq(Of String)(4191091780UI) Then
                ' This status runs ShowSecondaryReport without looking at the owner combo.
                ShowSecondaryReport()
            End If
        ElseIf ActionCategory = [Module].ut(Of String)(2809399206UI) Then
            If _resultGrid.CurrentRow Is Nothing Then
                MsgBox([Module].uq(Of String)(728209976UI), MsgBoxStyle.Information)
                Exit Sub
            End If
            Dim StatusJourneys As Object = _resultGrid.CurrentRow.Cells([Module].ur(Of String)(3962077671UI)).Value
            If StatusJourneys = [Module].ur(Of String)(2513538793UI) Then
                If OwnerComboBox.Text = [Module].ut(Of String)(4141490902UI) Then
                    PrintBalanceSheet()
                End If
            ElseIf StatusJourneys = [Module].ur(Of String)(2893927091UI) Then
                PrintDetailReport()
            End If
        ElseIf ActionCategory = [Module].uq(Of String)(2892108051UI) Then
            ' Checks three inputs in order: a category, a non-blank history text, and a non-blank
            ' count. The first one missing gets its own message and focus, and the method ends.
            If CategoryCombo.SelectedIndex = -1 Then
                MsgBox([Module].ur(Of String)(963194518UI), MsgBoxStyle.Information)
                CategoryCombo.Focus()
                Exit Sub
            End If
            If Trim(HistoryTextBox.Text) = "" Then
                MsgBox([Module].up(Of String)(2454976710UI), MsgBoxStyle.Information)
                HistoryTextBox.Focus()
                Exit Sub
            End If
            If Trim(CountTextBox.Text) = "" Then
                MsgBox([Module].uq(Of String)(2138971768UI), MsgBoxStyle.Information)
                CountTextBox.Focus()
                Exit Sub
            End If
            ' Builds _commandText from the report date, used four times, and two counts taken with
            ' Val. Val reads the leading number and ignores the rest, so "12abc" gives 12 and 13,
            ' and "abc" gives 0 and 1. The shared _commandText field is overwritten right before
            ' WriteSummaryTextFile runs.
            _commandText = [Module].ur(Of String)(1604522496UI) & Format(ReportDatePicker.Value, AppSettings.DateFormat) & [Module].up(Of String)(3370549597UI) & (Val(CountTextBox.Text) + 1) & [Module].us(Of String)(662580234UI) & Format(ReportDatePicker.Value, AppSettings.DateFormat) & [Module].up(Of String)(1591088633UI) & Val(CountTextBox.Text) & [Module].ur(Of String)(2945520780UI) & Format(ReportDatePicker.Value, AppSettings.DateFormat) & [Module].uq(Of String)(3311994848UI) & Format(ReportDatePicker.Value, AppSettings.DateFormat) & [Module].up(Of String)(1494256810UI)
            WriteSummaryTextFile([Module].ut(Of String)(1935533511UI))
        ElseIf ActionCategory = [Module].up(Of String)(3263206213UI) Then
            WriteTotalsTextFile()
        ElseIf ActionCategory = [Module].up(Of String)(2506661520UI) Then
            PrintSummaryReport()
        ElseIf ActionCategory = [Module].up(Of String)(2465139073UI) Then
            If _resultGrid.CurrentRow Is Nothing Then
                MsgBox([Module].ut(Of String)(2421617526UI), MsgBoxStyle.Information)
                Exit Sub
            End If
            ' A row with this status previews through ShowCrystalReport2 and skips the lookup
            ' below.
            If _resultGrid.CurrentRow.Cells([Module].up(Of String)(3773516516UI)).Value = [Module].up(Of String)(2143632718UI) Then
                ShowCrystalReport2()
                Exit Sub
            End If
            ' Val turns the row's cell into a number before it is appended, so a blank or
            ' non-numeric cell gives 0 in the query text.
            _commandText = [Module].ur(Of String)(3827473430UI) & Val(_resultGrid.CurrentRow.Cells([Module].us(Of String)(2910664398UI)).Value)
            Dim Result As Object = _queryExecutor.ExecuteScalar(_commandText)
            ' The scalar result picks one of two summary prints. Each takes a row number through
            ' CInt(Val(...)), which rounds half to even, so 2.5 becomes 2. The first pair of
            ' results reads a different column than the second, and a result matching neither pair
            ' prints nothing.
            If Result = [Module].ut(Of String)(1718465693UI) OrElse Result = [Module].ut(Of String)(1531082663UI) Then
                PrintSummaryReport(CInt(Val(_resultGrid.CurrentRow.Cells([Module].uq(Of String)(2944660732UI)).Value)), [Module].ut(Of String)(2093231753UI))
            ElseIf Result = [Module].up(Of String)(3964616129UI) OrElse Result = [Module].ur(Of String)(2008127946UI) Then
                PrintSummaryReport(CInt(Val(_resultGrid.CurrentRow.Cells([Module].us(Of String)(2910664398UI)).Value)), [Module].ur(Of String)(114040712UI))
            End If
        ElseIf ActionCategory = [Module].uq(Of String)(819729561UI) Then
            If _resultGrid.CurrentRow Is Nothing Then
                MsgBox([Module].ur(Of String)(2618108152UI), MsgBoxStyle.Information)
                Exit Sub
            End If
            ' One status exports straight to a file and returns. Every other status exports the
            ' balance report for the id in the row's cell, converted with CInt(Val(...)).
            If _resultGrid.CurrentRow.Cells([Module].us(Of String)(33342547UI)).Value = [Module].us(Of String)(2425509369UI) Then
                ExportReportToFile()
                Exit Sub
            End If
            ExportBalanceReport(CInt(Val(_resultGrid.CurrentRow.Cells([Module].up(Of String)(1119830513UI)).Value)))
        ElseIf ActionCategory = [Module].ur(Of String)(4131807088UI) Then
            GenerateReport()
        ElseIf ActionCategory = [Module].up(Of String)(3125026542UI) Then
            If _resultGrid.CurrentRow Is Nothing Then
                MsgBox([Module].ut(Of String)(2421617526UI), MsgBoxStyle.Information)
                Exit Sub
            End If
            Dim StatusOperate As Object = _resultGrid.CurrentRow.Cells([Module].ur(Of String)(3962077671UI)).Value
            ' Each operate status below requires a chosen category before its report runs. Each
            ' check shows its own message and returns focus to CategoryComboBox.
            If StatusOperate = [Module].ur(Of String)(3400789010UI) Then
                If CategoryComboBox.SelectedIndex = -1 Then
                    MsgBox([Module].uq(Of String)(1471813829UI), MsgBoxStyle.Information)
                    CategoryComboBox.Focus()
                    Exit Sub
                End If
                GenerateReport2()
            ElseIf StatusOperate = [Module].ut(Of String)(20917347UI) Then
                If CategoryComboBox.SelectedIndex = -1 Then
                    MsgBox([Module].ur(Of String)(2254050185UI), MsgBoxStyle.Information)
                    CategoryComboBox.Focus()
                    Exit Sub
                End If
                ExportDetailReport2()
            ElseIf StatusOperate = [Module].us(Of String)(3759092892UI) Then
                If CategoryComboBox.SelectedIndex = -1 Then
                    MsgBox([Module].ut(Of String)(1733308087UI), MsgBoxStyle.Information)
                    CategoryComboBox.Focus()
                    Exit Sub
                End If
                ExportSummaryReport2()
            ElseIf StatusOperate = [Module].us(Of String)(797709119UI) Then
                If CategoryComboBox.SelectedIndex = -1 Then
                    MsgBox([Module].up(Of String)(3826436458UI), MsgBoxStyle.Information)
                    CategoryComboBox.Focus()
                    Exit Sub
                End If
                PrintReport()
            ElseIf StatusOperate = [Module].ur(Of String)(3736401349UI) Then
                If CategoryComboBox.SelectedIndex = -1 Then
                    MsgBox([Module].ut(Of String)(1733308087UI), MsgBoxStyle.Information)
                    CategoryComboBox.Focus()
                    Exit Sub
                End If
                PrintFlaggedReport()
            End If
        ElseIf ActionCategory = [Module].ur(Of String)(3728201638UI) Then
            If _resultGrid.CurrentRow Is Nothing Then
                MsgBox([Module].ut(Of String)(2421617526UI), MsgBoxStyle.Information)
                Exit Sub
            End If
            Dim StatusDocument As Object = _resultGrid.CurrentRow.Cells([Module].up(Of String)(3773516516UI)).Value
            If StatusDocument = [Module].ur(Of String)(1215934487UI) Then
                ShowDeliveryReport()
            ElseIf StatusDocument = [Module].ut(Of String)(358577422UI) Then
                ShowReturnReport()
            End If
        ElseIf ActionCategory = [Module].up(Of String)(21991475UI) Then
            If _resultGrid.CurrentRow Is Nothing Then
                MsgBox([Module].ut(Of String)(2421617526UI), MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Entry statuses either open DetailEntryForm as an MDI child, run one of the exports,
            ' or repeat the three input checks used for the summary text file.
            Dim StatusEntry As Object = _resultGrid.CurrentRow.Cells([Module].ut(Of String)(445778681UI)).Value
            If StatusEntry = [Module].uq(Of String)(219841540UI) Then
                My.Forms.DetailEntryForm.MdiParent = My.Forms.SessionInfo
                My.Forms.DetailEntryForm.Show()
                My.Forms.DetailEntryForm.Activate()
            ElseIf StatusEntry = [Module].us(Of String)(3767869620UI) Then
                ExportStatement()
            ElseIf StatusEntry = [Module].ur(Of String)(2781158021UI) Then
                ExportReconciliation()
            ElseIf StatusEntry = [Module].ut(Of String)(2202722934UI) Then
                If CategoryCombo.SelectedIndex = -1 Then
                    MsgBox([Module].up(Of String)(1826100127UI), MsgBoxStyle.Information)
                    CategoryCombo.Focus()
                    Exit Sub
                End If
                If Trim(HistoryTextBox.Text) = "" Then
                    MsgBox([Module].us(Of String)(151803201UI), MsgBoxStyle.Information)
                    HistoryTextBox.Focus()
                    Exit Sub
                End If
                If Trim(CountTextBox.Text) = "" Then
                    MsgBox([Module].up(Of String)(1325066253UI), MsgBoxStyle.Information)
                    CountTextBox.Focus()
                    Exit Sub
                End If
                ' Same shape as the earlier summary query: the report date four times, the count
                ' plus one, and the count, each from Val. Only the fixed pieces and the file key
                ' passed to WriteSummaryTextFile differ.
                _commandText = [Module].uq(Of String)(4128409860UI) & Format(ReportDatePicker.Value, AppSettings.DateFormat) & [Module].up(Of String)(3370549597UI) & (Val(CountTextBox.Text) + 1) & [Module].uq(Of String)(2355498759UI) & Format(ReportDatePicker.Value, AppSettings.DateFormat) & [Module].us(Of String)(2104443910UI) & Val(CountTextBox.Text) & [Module].us(Of String)(4050679118UI) & Format(ReportDatePicker.Value, AppSettings.DateFormat) & [Module].ur(Of String)(649279168UI) & Format(ReportDatePicker.Value, AppSettings.DateFormat) & [Module].ur(Of String)(2729495241UI)
                WriteSummaryTextFile([Module].ut(Of String)(2775973100UI))
            ElseIf StatusEntry = [Module].up(Of String)(1459446759UI) Then
                OpenStatusHistory()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works on the sender through CallByName, so any control exposing the looked-up members by
    ''' name can use this handler. A missing member fails at run time. And evaluates both reads
    ''' before deciding. When the inner count is positive and the index is -1, the index is set to
    ''' 0. The last call sets a flag to True on every completion.
    ''' </summary>
    Private Sub OnDataBindingComplete(sender As Object, e As EventArgs)
        If CallByName(CallByName(sender, [Module].us(Of String)(2379444134UI), CallType.Get), [Module].up(Of String)(3591424964UI), CallType.Get) > 0 _
            And CallByName(sender, [Module].uq(Of String)(4061139942UI), CallType.Get) = -1 Then
            CallByName(sender, [Module].uq(Of String)(4061139942UI), CallType.Let, 0)
        End If
        CallByName(sender, [Module].ur(Of String)(1732309007UI), CallType.Let, True)
    End Sub

    ''' <summary>
    ''' Reloads SummaryGrid from the database for the status in the first cell of _resultGrid's
    ''' current row; no row means nothing happens.
    ''' </summary>
    Private Sub OnRefreshClick(sender As Object, e As EventArgs)
        If _resultGrid.CurrentRow Is Nothing Then Exit Sub
        Dim Status As Object = _resultGrid.CurrentRow.Cells(0).Value
        If Status = [Module].uq(Of String)(2111621997UI) _
            OrElse Status = [Module].ut(Of String)(3544088932UI) _
            OrElse Status = [Module].ut(Of String)(1460612011UI) _
            OrElse Status = [Module].ut(Of String)(2397527161UI) Then
            ' The four listed statuses share one query. Without a selected account it uses a fixed
            ' command; otherwise it adds the account's SelectedValue and the trimmed search text.
            ' Single quotes are doubled, so it's becomes it''s inside the SQL string literal.
            SourceDataSet04.Clear()
            SummaryGrid.Rows.Clear()
            If AccountComboBox.SelectedIndex = -1 Then
                _commandText = [Module].us(Of String)(877736767UI)
            Else
                _commandText = [Module].ur(Of String)(486298390UI) & AccountComboBox.SelectedValue & [Module].ur(Of String)(3558403130UI) & Replace(Trim(SearchTextBox.Text), "'", "''") & [Module].up(Of String)(2150345114UI)
            End If
            _queryExecutor.FillDataSet(_commandText, SourceDataSet04)
            ' The grid was cleared above, so row i is the one just added. Four columns are copied
            ' from each result row by name.
            For i As Integer = 0 To SourceDataSet04.Tables(0).Rows.Count - 1
                SummaryGrid.Rows.Add()
                SummaryGrid.Rows(i).Cells([Module].up(Of String)(2760762608UI)).Value = SourceDataSet04.Tables(0).Rows(i)([Module].uq(Of String)(253142887UI))
                SummaryGrid.Rows(i).Cells([Module].us(Of String)(2966910134UI)).Value = SourceDataSet04.Tables(0).Rows(i)([Module].up(Of String)(638060832UI))
                SummaryGrid.Rows(i).Cells([Module].ut(Of String)(3046877510UI)).Value = SourceDataSet04.Tables(0).Rows(i)([Module].ur(Of String)(1565044104UI))
                SummaryGrid.Rows(i).Cells([Module].ut(Of String)(2859494480UI)).Value = SourceDataSet04.Tables(0).Rows(i)([Module].uq(Of String)(1435288062UI))
            Next
            ' An empty result shows a message and returns focus to the account combo. This exit
            ' also guarantees Rows(0) exists for the selection at the end.
            If SummaryGrid.Rows.Count = 0 Then
                MsgBox([Module].up(Of String)(2779221697UI), MsgBoxStyle.Information)
                AccountComboBox.Focus()
                Exit Sub
            End If
            ' Column visibility depends on whether the selected account value equals 5, compared
            ' through late binding.
            If AccountComboBox.SelectedValue = 5 Then
                SummaryGrid.Columns([Module].ut(Of String)(3143317963UI)).Visible = True
            Else
                SummaryGrid.Columns([Module].ur(Of String)(1984979885UI)).Visible = False
            End If
            SummaryGrid.Focus()
            SummaryGrid.Rows(0).Cells([Module].up(Of String)(50263729UI)).Selected = True
        ElseIf Status = [Module].up(Of String)(3360038036UI) Then
            ' This status uses only the search text, again trimmed and with quotes doubled, and
            ' copies a single column. An empty result leaves the grid empty without a message.
            SourceDataSet05.Clear()
            _commandText = [Module].us(Of String)(3058345011UI) & Replace(Trim(SearchTextBox.Text), "'", "''") & [Module].us(Of String)(649769232UI)
            _queryExecutor.FillDataSet(_commandText, SourceDataSet05)
            SummaryGrid.Rows.Clear()
            For i As Integer = 0 To SourceDataSet05.Tables(0).Rows.Count - 1
                SummaryGrid.Rows.Add()
                SummaryGrid.Rows(i).Cells([Module].up(Of String)(4099882569UI)).Value = SourceDataSet05.Tables(0).Rows(i)([Module].ur(Of String)(4110041008UI))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sets one cell in every SummaryGrid row to the checkbox state, so checking or clearing the
    ''' box selects or clears all rows at once.
    ''' </summary>
    Private Sub OnSelectAllChanged(sender As Object, e As EventArgs)
        If IncludeArchivedCheckBox.Checked Then
            For i As Integer = 0 To SummaryGrid.Rows.Count - 1
                SummaryGrid.Rows(i).Cells([Module].uq(Of String)(60455228UI)).Value = True
            Next
        Else
            For i As Integer = 0 To SummaryGrid.Rows.Count - 1
                SummaryGrid.Rows(i).Cells([Module].ut(Of String)(1173047210UI)).Value = False
            Next
        End If
    End Sub

    Private Sub OnFormClosed(sender As Object, e As EventArgs)
        ' Disposes the form as soon as it closes, releasing its controls and any datasets and
        ' grids it owns.
        Me.Dispose()
    End Sub

    Private Sub OnPlaceholderClick(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Attaches handler to the given form's Load event. Each call adds another subscription, so
    ''' registering the same handler twice makes it run twice per load.
    ''' </summary>
    Friend Shared Sub AddLoadHandler(form As System.Windows.Forms.Form, handler As EventHandler)
        AddHandler form.Load, handler
    End Sub

    ' The folder the text reports are written under.
    Private ReadOnly Property AppPath As String
        Get
            ' Unlike the report paths, which trim nine characters off the startup path, this keeps
            ' the full startup folder and adds a trailing backslash so a file name can be appended
            ' directly.
            Return Application.StartupPath & "\"
        End Get
    End Property

    ' The Excel export of the account list, the balance sheet, the delivery and return reports,
    ' the statement export and the status history are not in the repository: these members keep
    ' the callers' shape and do nothing.
    Private Sub ExportToExcel()
    End Sub
    Private Sub PrintBalanceSheet()
    End Sub
    Private Sub ShowDeliveryReport()
    End Sub
    Private Sub ShowReturnReport()
    End Sub
    Private Sub ExportStatement()
    End Sub
    Private Sub OpenStatusHistory()
    End Sub
End Class

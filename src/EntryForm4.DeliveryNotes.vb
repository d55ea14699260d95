Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports Microsoft.Reporting.WinForms
Imports Stimulsoft.Report

Partial Public Class EntryForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds delivery-note printouts for a sale record or a fuel-purchase record, and runs this
    ''' entry form's save, edit, delete, selection, keyboard, report and export handlers. Both
    ''' printout methods follow one path: find a layout under the folder obtained by cutting nine
    ''' characters off the startup path, supply data or a connection, set parameters, then print or
    ''' pass the report to a viewer form. A report-kind string picks Stimulsoft when it matches
    ''' "Stimulsoft" and Crystal Reports otherwise. The handlers share the fields _sqlText,
    ''' _editMode, _entryData, _itemData, _reportData and the key-filter flags. _editMode picks the
    ''' edit branch (1) or the new-record branch for saves, commits and duplicate checks.
    ''' </summary>
    Public Sub PreviewReportById(ByVal id_jual As Integer, ByVal print As Boolean, ByVal directPrint As Boolean, ByVal jns_laporan As String)
        If IsSameText(jns_laporan, "Stimulsoft") Then
            Dim report As StiReport
            report = CreateStiReport()
            ' Cutting nine characters turns a startup path ending in bin\Debug (exactly nine
            ' characters), such as C:\App\bin\Debug, into C:\App\, and the Report subpath is added
            ' to that. A startup folder at any other depth resolves somewhere else.
            LoadReportFile(report, ConcatTwo(LeftText(GetStartupPath(), GetTextLength(GetStartupPath()) - 9), "\Report\surat_jalan.mrt"))
            PrepareReport(report)
            ' Every SQL database in the layout's dictionary gets the application's connection
            ' string, so at run time the report queries the configured database and not the one
            ' saved in the .mrt file.
            For Each sqlDatabase As Stimulsoft.Report.Dictionary.StiSqlDatabase In GetDatabaseList(GetStiDatabases(GetStiDictionary(report)))
                ApplyConnection(sqlDatabase, AppSettings.ConnectionString)
            Next
            ' The values are passed as text variables, so the integer id and company id go through
            ' IntToText first.
            AddReportVariable(report, "logo", AppSettings.LogoPath)
            AddReportVariable(report, "NamaPerusahaan", ConcatTwo("", IntToText(AppSettings.CompanyId)))
            AddReportVariable(report, "id_jual", ConcatTwo("", IntToText(id_jual)))
            AddReportVariable(report, "alamatPt", AppSettings.CompanyAddress)
            AddReportVariable(report, "KotaPt", AppSettings.CompanyCity)
            AddReportVariable(report, "keterangan", AppSettings.CompanyNote)
            ' The total comes from the focused row of GridViewTwo and is converted to a number,
            ' then to Decimal, then formatted by ToAmountValue. The result depends on which grid
            ' row has focus when the method is called.
            report("btotal") = AppSettings.ToAmountValue(CDec(ObjectToNumber(GetFocusedValue(GridViewTwo, ""))))
            report("jns_acc") = jns_laporan
            ' The footer is a print stamp in the form "Dicetak : dd/MM/yyyy HH:mm:ss", built from
            ' the current clock.
            report("footer") = ("Dicetak : " + Format(Now, "dd/MM/yyyy") + " " + Format(Now, "HH:mm:ss") + "")

            ' Rendering and synchronizing the dictionary happen before the viewer is given the
            ' report, so the viewer gets already-built pages.
            report.Render(False)
            report.Dictionary.Synchronize()
            ' The viewer form is created and parented in both branches, even when the report is
            ' sent straight to print and the form is never shown.
            Dim viewerForm As ReportViewerForm = New ReportViewerForm("", Nothing, "", print)
            viewerForm.Viewer.Report = report
            viewerForm.Viewer.Refresh()
            ' Making SessionInfo the MDI parent opens the viewer inside the main application
            ' window.
            viewerForm.MdiParent = My.Forms.SessionInfo
            If print = True Then
                report.Print(True)
            Else
                viewerForm.Show()
            End If
        Else
            Dim dt As DataSet = New DataSet
            ' The SELECT column order matters because the copy loop below maps columns by
            ' position, not by name.
            _sqlText = "SELECT a.`id_jual`, a.`no_ref`, a.`qty`, a.`tgl_jual`,a.`kode_cabang`,a.`id_cus`,a.`nama_surat`, b.`nama_cus`, b.`status_ppn`, b.`piutang`, a.`status_harga`, a.`harga` AS harga_jual, a.`sisa_qty`, a.`from`, a.`user`, a.`rute`, a.`keterangan` FROM jual a LEFT JOIN customer b ON a.`id_cus` = b.`id_cus` LEFT JOIN cabang c ON a.`kode_cabang` = c.`kode_cabang` WHERE a.`id_jual` = " & id_jual
            DB.execute_query_ds(_sqlText, dt)

            Dim ds As New TypedDataSet
            Dim k As Integer
            ' Each source row becomes a new row of the typed Jual table, and columns are copied by
            ' index. The typed table's columns must match the query's order and count, or values
            ' land in the wrong columns or the assignment fails.
            For k = 0 To dt.Tables(0).Rows.Count - 1
                ds.Tables("Jual").Rows.Add()
                For x = 0 To dt.Tables(0).Columns.Count - 1
                    ds.Tables("Jual").Rows(k)(x) = dt.Tables(0).Rows(k)(x)
                Next
            Next

            Dim crystalReport As New ReportDocument
            ' The Crystal layout is read from the Laporan folder, while the Stimulsoft branch
            ' reads from Report. The same nine-character trim applies.
            crystalReport.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\Laporan\surat_jalan.rpt")
            crystalReport.SetDataSource(ds)

            Dim myParams As New ParameterValues
            Dim myDiscreteVal As New ParameterDiscreteValue
            Dim myParameterFields As New ParameterFields
            Dim myParameterField As New ParameterField
            Dim myRangeVal As New ParameterRangeValue

            ' Reading Rows(0) here means a query with no matching row raises an exception before
            ' any parameter is set.
            myDiscreteVal.Value = AppSettings.ToAmountValue(CDec(Val(dt.Tables(0).Rows(0).Item("id_jual"))))
            ' Each Crystal parameter follows the same steps: look up its definition by name, take
            ' CurrentValues, clear it, add the discrete value and apply. The single myDiscreteVal
            ' object is given a new Value before each parameter.
            Dim nem As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields.Item("id_jual")
            myParams = nem.CurrentValues
            ' Clearing first leaves the parameter with exactly one current value instead of adding
            ' to values left over from earlier runs.
            myParams.Clear()

            myParams.Add(myDiscreteVal)
            nem.ApplyCurrentValues(myParams)

            myDiscreteVal.Value = jns_laporan
            Dim Dom As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields.Item("jns_acc")
            myParams = Dom.CurrentValues
            myParams.Clear()

            myParams.Add(myDiscreteVal)
            Dom.ApplyCurrentValues(myParams)

            myDiscreteVal.Value = AppSettings.LogoPath
            Dim Aid As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields.Item("logo")
            myParams = Aid.CurrentValues
            myParams.Clear()

            myParams.Add(myDiscreteVal)
            Aid.ApplyCurrentValues(myParams)

            myDiscreteVal.Value = "Dicetak : " + Format(Now, "dd/MM/yyyy") + " " + Format(Now, "HH:mm:ss") + ""
            Dim Kid As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields.Item("footer")
            myParams = Kid.CurrentValues
            myParams.Clear()

            myParams.Add(myDiscreteVal)
            Kid.ApplyCurrentValues(myParams)

            ' With directPrint on, the print flag alone decides between sending one copy to the
            ' printer and previewing in ReportConfig. With it off, the user is asked.
            If directPrint = True Then
                If print = True Then
                    ' Arguments are one copy, not collated, and start and end page 0, which
                    ' Crystal reads as all pages.
                    crystalReport.PrintToPrinter(1, False, 0, 0)
                    ' The document is closed and disposed only after printing. In the preview
                    ' branches it stays open because the ReportConfig viewer still uses it as its
                    ' source.
                    crystalReport.Close()
                    crystalReport.Dispose()
                Else
                    My.Forms.ReportConfig.CrystalViewer.ReportSource = crystalReport
                    My.Forms.ReportConfig.CrystalViewer.Refresh()
                    My.Forms.ReportConfig.Show()
                End If
            Else
                ' The answer is parsed with Val and rounded. "1" prints and "2" previews. "1.6"
                ' rounds to 2 and previews. An empty reply or Cancel gives Val("") = 0, which goes
                ' to Case Else and releases the document without output.
                Select Case Math.Round(Val(InputBox("Preview atau Print? " + AppSettings.DefaultPrinter + "", "Pilihan", "1", -1, -1)))
                    Case 1
                        ' The copy count is taken from the DefaultPrinter setting through Val, so
                        ' a setting of "3" prints three copies and non-numeric text gives 0.
                        crystalReport.PrintToPrinter(CInt(Val(AppSettings.DefaultPrinter)), False, 0, 0)
                        crystalReport.Close()
                        crystalReport.Dispose()
                    Case 2
                        My.Forms.ReportConfig.CrystalViewer.ReportSource = crystalReport
                        My.Forms.ReportConfig.CrystalViewer.Refresh()
                        My.Forms.ReportConfig.Show()
                    Case Else
                        crystalReport.Close()
                        crystalReport.Dispose()
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like PreviewReportById but uses the surat_jalan_bbm layouts and a fuel-purchase id.
    ''' The Stimulsoft variable named id_jual carries id_Bbm, and the Crystal branch sets only the
    ''' logo parameter.
    ''' </summary>
    Public Sub PreviewSummaryReport(ByVal id_Bbm As Integer, ByVal print As Boolean, ByVal directPrint As Boolean, ByVal jns_laporan As String)
        If IsSameText(jns_laporan, "Stimulsoft") Then
            Dim report As StiReport
            report = CreateStiReport()
            LoadReportFile(report, ConcatTwo(LeftText(GetStartupPath(), GetTextLength(GetStartupPath()) - 9), "\Report\surat_jalan_bbm.mrt"))
            PrepareReport(report)
            For Each sqlDatabase As Stimulsoft.Report.Dictionary.StiSqlDatabase In GetDatabaseList(GetStiDatabases(GetStiDictionary(report)))
                ApplyConnection(sqlDatabase, AppSettings.ConnectionString)
            Next
            AddReportVariable(report, "logo", AppSettings.LogoPath)
            AddReportVariable(report, "NamaPerusahaan", ConcatTwo("", IntToText(AppSettings.CompanyId)))
            AddReportVariable(report, "id_jual", ConcatTwo("", IntToText(id_Bbm)))
            AddReportVariable(report, "alamatPt", AppSettings.CompanyAddress)
            AddReportVariable(report, "KotaPt", AppSettings.CompanyCity)
            AddReportVariable(report, "keterangan", AppSettings.CompanyNote)
            ' This total is read from the focused GridViewTwo row's id_jual column and stored
            ' under "total", not "btotal".
            report("total") = AppSettings.ToAmountValue(CDec(ObjectToNumber(GetFocusedValue(GridViewTwo, "id_jual"))))
            report("jns_acc") = jns_laporan
            report("footer") = ("Dicetak : " + Format(Now, "dd/MM/yyyy") + " " + Format(Now, "HH:mm:ss") + "")

            report.Render(False)
            report.Dictionary.Synchronize()
            Dim viewerForm As ReportViewerForm = New ReportViewerForm("", Nothing, "", print)
            viewerForm.Viewer.Report = report
            viewerForm.Viewer.Refresh()
            viewerForm.MdiParent = My.Forms.SessionInfo
            If print = True Then
                report.Print(True)
            Else
                viewerForm.Show()
            End If
        Else
            Dim dt As DataSet = New DataSet
            ' SELECT * returns the table's own column order, so the typed beli_bbm table must
            ' follow that same order for the positional copy below.
            _sqlText = "SELECT * FROM beli_bbm WHERE id_beli = " & id_Bbm
            DB.execute_query_ds(_sqlText, dt)

            Dim ds As New TypedDataSet
            Dim k As Integer
            For k = 0 To dt.Tables(0).Rows.Count - 1
                ds.Tables("beli_bbm").Rows.Add()
                For x = 0 To dt.Tables(0).Columns.Count - 1
                    ds.Tables("beli_bbm").Rows(k)(x) = dt.Tables(0).Rows(k)(x)
                Next
            Next

            Dim crystalReport As New ReportDocument
            crystalReport.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\Laporan\surat_jalan_bbm.rpt")
            crystalReport.SetDataSource(ds)

            Dim myParams As New ParameterValues
            Dim myDiscreteVal As New ParameterDiscreteValue
            Dim myParameterFields As New ParameterFields
            Dim myParameterField As New ParameterField
            Dim myRangeVal As New ParameterRangeValue

            myDiscreteVal.Value = AppSettings.LogoPath
            Dim Aid As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields.Item("logo")
            myParams = Aid.CurrentValues
            myParams.Clear()

            myParams.Add(myDiscreteVal)
            Aid.ApplyCurrentValues(myParams)

            ' Same print-or-preview choice, including the InputBox fallback, as the sale printout.
            If directPrint = True Then
                If print = True Then
                    crystalReport.PrintToPrinter(1, False, 0, 0)
                    crystalReport.Close()
                    crystalReport.Dispose()
                Else
                    My.Forms.ReportConfig.CrystalViewer.ReportSource = crystalReport
                    My.Forms.ReportConfig.CrystalViewer.Refresh()
                    My.Forms.ReportConfig.Show()
                End If
            Else
                Select Case Math.Round(Val(InputBox("Preview atau Print? " + AppSettings.DefaultPrinter + "", "Pilihan", "1", -1, -1)))
                    Case 1
                        crystalReport.PrintToPrinter(CInt(Val(AppSettings.DefaultPrinter)), False, 0, 0)
                        crystalReport.Close()
                        crystalReport.Dispose()
                    Case 2
                        My.Forms.ReportConfig.CrystalViewer.ReportSource = crystalReport
                        My.Forms.ReportConfig.CrystalViewer.Refresh()
                        My.Forms.ReportConfig.Show()
                    Case Else
                        crystalReport.Close()
                        crystalReport.Dispose()
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Commits only when the form is in new mode (_editMode 0), the total is above zero and the
    ''' call came from PaymentTextBox. OnKeyDownSave passes its sender straight through, so pressing
    ''' S in any other box does nothing here.
    ''' </summary>
    Public Sub CommitRecord(ByVal sender As Object)
        If _editMode = 0 And TextToNumber(GetControlText(TotalValueTextBox)) > 0 AndAlso sender Is PaymentTextBox Then
            ' Each numeric box goes through TextToNumber and then NumberToText, so the SQL
            ' receives normalized number text and not the raw typed characters.
            _sqlText = ConcatStrings(New String() {"", NumberToText(TextToNumber(GetControlText(SignedValueTextBox))), "", NumberToText(TextToNumber(GetControlText(FieldTextBox11))), "", NumberToText(TextToNumber(GetControlText(PaymentTextBox))), "", NumberToText(TextToNumber(GetControlText(TotalValueTextBox)))})
            DB.execute_non_query(_sqlText)
            ' The second command runs only after the first has been executed. The start-picker
            ' date is formatted with the configured DateFormat and used twice, and the payment
            ' value is also used twice.
            _sqlText = ConcatStrings(New String() {"", FormatValue(GetPickerValue(StartPicker), AppSettings.DateFormat), "", FormatValue(GetPickerValue(StartPicker), AppSettings.DateFormat), "", NumberToText(TextToNumber(GetControlText(PaymentTextBox))), "", NumberToText(TextToNumber(GetControlText(PaymentTextBox))), "", NumberToText(TextToNumber(GetControlText(TotalValueTextBox))), "", TrimText(GetControlText(ReferenceTextBox)), ""})
            DB.execute_non_query(_sqlText)
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            ' After both commands the form is cleared without a prompt, and the list is reloaded
            ' with the default filter so the new record shows.
            ClearFormSilently()
            LoadReport(AppSettings.DefaultFilter, "")
        End If
    End Sub

    ''' <summary>
    ''' _entryData is cleared first so this query's rows don't pile up on earlier results. A result
    ''' with anything other than exactly one row shows the row count together with the SQL text.
    ''' </summary>
    Public Sub AddEntry(ByVal firstValue As String, ByVal secondValue As String, ByVal amount As Double)
        ClearDataSet(_entryData)
        _sqlText = ConcatStrings(New String() {"", firstValue, "", secondValue, "", NumberToText(amount), ""})
        DB.execute_query_ds(_sqlText, _entryData)
        If GetRowCount(GetRows(GetTableAt(GetTables(_entryData), 0))) <> 1 Then
            ShowMessage(ConcatThree(IntToText(GetRowCount(GetRows(GetTableAt(GetTables(_entryData), 0)))), "", _sqlText), MsgBoxStyle.Information, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Compares the count returned by a scalar query with the integer typed in NameTextBox and
    ''' returns True when they are equal. Edit mode (1) queries without the total; every other mode
    ''' includes it. The company id and period bounds are included in both. Exceptions are rethrown
    ''' with their original stack.
    ''' </summary>
    Public Function IsDuplicateEntry() As Boolean
        Try
            If _editMode = 1 Then
                _foundCount = ObjectToInteger(DB.execute_scalar(ConcatStrings(New String() {"", TrimText(GetControlText(ReferenceTextBox)), "", FormatValue(AppSettings.PeriodStart, ""), "", FormatValue(AppSettings.PeriodEnd, ""), "", IntToText(AppSettings.CompanyId), ""})))
                Return TextToInteger(TrimText(GetControlText(NameTextBox))) = _foundCount
            Else
                _foundCount = ObjectToInteger(DB.execute_scalar(ConcatStrings(New String() {"", NumberToText(TextToNumber(GetControlText(TotalValueTextBox))), "", TrimText(GetControlText(ReferenceTextBox)), "", FormatValue(AppSettings.PeriodStart, ""), "", FormatValue(AppSettings.PeriodEnd, ""), "", IntToText(AppSettings.CompanyId), ""})))
                Return TextToInteger(TrimText(GetControlText(NameTextBox))) = _foundCount
            End If
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Returns the scalar result of a query built from the given code, converted to Integer.
    ''' </summary>
    Public Function GetCountByCode(ByVal code As String) As Integer
        _sqlText = ConcatThree("", code, "")
        Return ObjectToInteger(DB.execute_scalar(_sqlText))
    End Function

    ''' <summary>
    ''' Adds one to the scalar result before converting, so a stored count of 7 returns 8.
    ''' </summary>
    Public Function GetStockCount(ByVal itemId As Integer) As Integer
        _sqlText = ConcatStrings(New String() {"", IntToText(itemId), "", FormatValue(AppSettings.PeriodStart, ""), "", FormatValue(AppSettings.PeriodEnd, ""), "", IntToText(AppSettings.CompanyId)})
        Return ObjectToInteger(AddObjects(DB.execute_scalar(_sqlText), 1))
    End Function

    ''' <summary>
    ''' Runs on form load. Both date pickers are limited to the configured period. The report range
    ''' defaults to the period start and the period end.
    ''' </summary>
    Private Sub RefreshBindings(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        SetPickerStart(StartPicker, AppSettings.PeriodStart)
        SetPickerEnd(StartPicker, AppSettings.PeriodEnd)
        SetPickerStart(EndPicker, AppSettings.PeriodStart)
        SetPickerEnd(EndPicker, AppSettings.PeriodEnd)
        SetPickerValue(ReportStartPicker, AppSettings.PeriodStart)
        SetPickerValue(FromPicker, AppSettings.PeriodEnd)
        ' This is the same EntryMode test used in OnSaveClick. When it matches, the name box can
        ' be edited and the reference and duplicate checks run on save.
        If CompareStrings(AppSettings.EntryMode, "", False) = 0 Then
            SetReadOnly(NameTextBox, False)
            SetTabStop(NameTextBox, True)
        Else
            SetReadOnly(NameTextBox, True)
            SetTabStop(NameTextBox, False)
        End If
        ' Screen initialization runs before ExtraButton is disabled and the grid layouts are
        ' applied, so those settings are applied after it.
        InitializeScreen()
        SetEnabled(ExtraButton, False)
        SetControlText(FieldLabel15, AppSettings.LabelText)
        Dim screenType As String = AppSettings.ScreenType
        If TextMatches(screenType, "") Then
            SetControlText(CaptionLabel, "")
            SetControlText(FieldLabel35, "")
        ElseIf TextMatches(screenType, "") Then
            SetControlText(CaptionLabel, "")
            SetControlText(FieldLabel35, "")
        ElseIf TextMatches(screenType, "") Then
            SetControlText(CaptionLabel, "")
            SetControlText(FieldLabel35, "")
        End If
        AppSettings.ApplyGridLayout(GridViewOne, "")
        AppSettings.ApplyGridLayout(GridViewTwo, "")
    End Sub

    Private Sub OnOpenClick(ByVal sender As Object, ByVal e As EventArgs)
        ' A role at index 0 skips the IsPermitted check. Any other role must pass it, and every
        ' role must then pass CanAdd before new mode starts.
        If GetIndex(My.Forms.SessionInfo.CurrentRole) <> 0 And Not AppSettings.IsPermitted("") Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            Return
        End If
        If Not AppSettings.CanAdd("") Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            Return
        End If
        EnterNewMode()
    End Sub

    Private Sub OnRemoveClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Uses the same role gate, then requires CanEdit and switches the form into edit mode.
        If GetIndex(My.Forms.SessionInfo.CurrentRole) <> 0 And Not AppSettings.IsPermitted("") Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            Return
        End If
        If Not AppSettings.CanEdit("") Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            Return
        End If
        EnterEditMode()
    End Sub

    ''' <summary>
    ''' Validation runs in a fixed order: type selection, LookUpTwo, NoteBox, then, in the matching
    ''' entry mode, a non-blank reference and the duplicate check. The first failure shows a
    ''' message, focuses the control at fault and stops the save.
    ''' </summary>
    Private Sub OnSaveClick(ByVal sender As Object, ByVal e As EventArgs)
        If GetIndex(TypeComboBox) = -1 Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            FocusControl(TypeComboBox)
            Return
        End If
        ' A True combination of the blank-text test and an edit value of -1 blocks the save.
        If ToBooleanValue(CombineValues(CompareStrings(GetControlText(LookUpTwo), "", False) = 0, ObjectsEqual(GetEditValue(LookUpTwo), -1, False))) Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            FocusControl(LookUpTwo)
            Return
        End If
        If GetIndex(NoteBox) = -1 Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            FocusControl(NoteBox)
            Return
        End If
        If CompareStrings(AppSettings.EntryMode, "", False) = 0 Then
            If CompareStrings(TrimText(GetControlText(ReferenceTextBox)), "", False) = 0 Then
                ShowMessage("", MsgBoxStyle.Information, Nothing)
                FocusControl(ReferenceTextBox)
                Return
            End If
            If IsDuplicateEntry() Then
                ShowMessage("", MsgBoxStyle.Critical, Nothing)
                FocusControl(ReferenceTextBox)
                Return
            End If
        End If
        ' Edit mode 1 goes to SaveEntry and every other mode goes to SaveRecord. The form is
        ' cleared with a warning message either way.
        If _editMode = 1 Then
            SaveEntry()
        Else
            SaveRecord()
        End If
        ClearFormWithWarning()
    End Sub

    Private Sub OnConfirmClick(ByVal sender As Object, ByVal e As EventArgs)
        If GetIndex(My.Forms.SessionInfo.CurrentRole) <> 0 And Not AppSettings.IsPermitted("") Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            Return
        End If
        If Not AppSettings.CanDelete("") Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            Return
        End If
        ' Runs after the role gate and CanDelete. Any reply other than Yes cancels before anything
        ' is sent to the database.
        If ShowMessage("", MsgBoxStyle.YesNo, Nothing) <> MsgBoxResult.Yes Then
            Return
        End If
        ' A scalar check runs only when the focused grid value meets the comparison with 0. If
        ' that check's result also meets its comparison with 0, a message is shown and the batch
        ' is not sent.
        If ObjectCompare(GetFocusedValue(GridViewTwo, ""), 0, False) Then
            _sqlText = ConcatTwo("", NumberToText(TextToNumber(GetControlText(TotalValueTextBox))))
            If ObjectCompare(DB.execute_scalar(_sqlText), 0, False) Then
                ShowMessage("", MsgBoxStyle.Information, Nothing)
                Return
            End If
        End If
        SendBatchCommands()
        ClearFormWithInfo()
    End Sub

    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As EventArgs)
        ClearFormSilently()
    End Sub

    Private Sub OnResetClick(ByVal sender As Object, ByVal e As EventArgs)
        CloseForm()
    End Sub

    Private Sub OnSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' With no selected grid row nothing changes. Otherwise the record is loaded, buttons A to
        ' C are enabled, and D and Apply are disabled.
        If GetSelectedRows(GridViewTwo).Length <> 0 Then
            LoadRecord()
            SetEnabled(ButtonA, True)
            SetEnabled(ButtonB, True)
            SetEnabled(ButtonC, True)
            SetEnabled(ButtonD, False)
            SetEnabled(ApplyButton, False)
        End If
    End Sub

    Private Sub OnItemActivated(ByVal sender As Object, ByVal e As EventArgs)
        If GetSelectedRows(GridViewTwo).Length <> 0 Then
            LoadRecord()
            SetEnabled(ButtonA, True)
            SetEnabled(ButtonB, True)
            SetEnabled(ButtonC, True)
            SetEnabled(ButtonD, False)
            SetEnabled(ApplyButton, False)
            ' The record is loaded and the buttons are set before the permission checks, so a
            ' refused user still sees the record. Only the switch to edit mode is blocked.
            If GetIndex(My.Forms.SessionInfo.CurrentRole) <> 0 And Not AppSettings.IsPermitted("") Then
                ShowMessage("", MsgBoxStyle.Information, Nothing)
                Return
            End If
            If Not AppSettings.CanEdit("") Then
                ShowMessage("", MsgBoxStyle.Information, Nothing)
                Return
            End If
            EnterEditMode()
        End If
    End Sub

    Private Sub OnItemKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Any key pressed in the grid reloads the selected record with the same button states as a
        ' selection change.
        If GetSelectedRows(GridViewTwo).Length <> 0 Then
            LoadRecord()
            SetEnabled(ButtonA, True)
            SetEnabled(ButtonB, True)
            SetEnabled(ButtonC, True)
            SetEnabled(ButtonD, False)
            SetEnabled(ApplyButton, False)
        End If
    End Sub

    Private Sub OnNewClick(ByVal sender As Object, ByVal e As EventArgs)
        LoadReport("", "")
    End Sub

    Private Sub OnViewClick(ByVal sender As Object, ByVal e As EventArgs)
        LoadReport("", "")
    End Sub

    Private Sub OnPrintClick(ByVal sender As Object, ByVal e As EventArgs)
        ShowReportViewer()
    End Sub

    ''' <summary>
    ''' Refills _reportData from a query bounded by ReportStartPicker and FromPicker, with
    ''' SearchTextBox used twice and the company id. The rows are then imported into a typed table
    ''' and bound to a local RDLC report on the shared LocalReportForm.
    ''' </summary>
    Public Sub ShowReportViewer()
        ClearDataSet(_reportData)
        _sqlText = ConcatStrings(New String() {"", FormatValue(GetPickerValue(ReportStartPicker), AppSettings.DateFormat), "", FormatValue(GetPickerValue(FromPicker), AppSettings.DateFormat), "", TrimText(GetControlText(SearchTextBox)), "", TrimText(GetControlText(SearchTextBox)), "", TrimText(GetControlText(FilterTextBox)), "", IntToText(AppSettings.CompanyId), ""})
        DB.execute_query_ds(_sqlText, _reportData)
        Dim reportData As New TypedDataSet
        Dim source As ReportDataSource
        For Each row As DataRow In GetTableRows(GetTableAt(GetTables(_reportData), 0))
            ImportTableRow(GetTableByName(reportData.Tables, ""), row)
        Next
        ' Local processing makes the viewer render the report in-process from the data source
        ' added here, not from a report server.
        SetProcessingMode(My.Forms.LocalReportForm.LocalViewer, ProcessingMode.Local)
        Dim localReport As LocalReport = GetLocalReport(My.Forms.LocalReportForm.LocalViewer)
        SetReportPath(localReport, ConcatTwo(LeftText(GetStartupPath(), GetTextLength(GetStartupPath()) - 9), ""))
        source = CreateDataSource()
        SetDataSourceName(source, "")
        SetDataSourceValue(source, GetTableByName(reportData.Tables, ""))
        GetDataSources(localReport).Add(source)
        PrepareLocalReport(GetLocalReport(My.Forms.LocalReportForm.LocalViewer))
        ' The parameters repeat the logo and the two date bounds used in the query, so the printed
        ' heading matches the queried range.
        SetReportParameters(localReport, New ReportParameter() {CreateParameter("logo", AppSettings.LogoPath), CreateParameter("", DateToText(GetPickerValue(ReportStartPicker))), CreateParameter("", DateToText(GetPickerValue(FromPicker)))})
        RefreshViewer(My.Forms.LocalReportForm.LocalViewer)
        ShowForm(My.Forms.LocalReportForm)
    End Sub

    ''' <summary>
    ''' Nothing is built unless the dialog returns OK. The grid goes into a composite link, and
    ''' CreateDocument must run before the export writes the file. The dialog is disposed on leaving
    ''' the Using block.
    ''' </summary>
    Public Sub ExportToExcel()
        Using dialog As SaveFileDialog = CreateSaveDialog()
            SetDialogFilter(dialog, "")
            If ShowDialogResult(dialog) = DialogResult.OK Then
                Dim printing As PrintingSystemBase = CreatePrintingSystem()
                Dim composite As CompositeLinkBase = CreateCompositeLink()
                SetLinkPrintingSystem(composite, printing)
                Dim link As PrintableComponentLinkBase = CreateComponentLink()
                SetLinkComponent(link, GridTwo)
                AddLink(GetLinks(composite), link)
                Dim options As XlsxExportOptions = CreateXlsxOptions()
                ' SingleFilePageByPage writes one .xlsx file that keeps the grid's page-by-page
                ' layout.
                SetXlsxMode(options, XlsxExportMode.SingleFilePageByPage)
                CreateLinkDocument(composite)
                ExportLinkToXlsx(composite, GetDialogFileName(dialog), options)
            End If
        End Using
    End Sub

    Private Sub OnStartDateChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' The end date is the start date plus the number of days in NoteTextBox. With "7" it is
        ' seven days after the start. AddDays takes a Double, so "1.5" adds a day and a half.
        EndPicker.Value = GetPickerValue(StartPicker).AddDays(TextToNumber(GetControlText(NoteTextBox)))
    End Sub

    Private Sub OnEndDateChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Gives the same result as the start-date handler, so a change to either picker resets
        ' EndPicker from StartPicker.
        EndPicker.Value = GetPickerValue(StartPicker).AddDays(TextToNumber(GetControlText(NoteTextBox)))
    End Sub

    Private Sub OnGridSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Runs only when SelectionMode matches, NoteBox has a selection and _editMode is not -1.
        If CompareStrings(AppSettings.SelectionMode, "", False) = 0 AndAlso (Not GetIndex(NoteBox) = -1 And Not _editMode = -1) Then
            ' The NoteBox index is used as a row index into _itemData's first table, so the combo
            ' items must be in the same order as those rows.
            Dim value As Object = GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_itemData), 0)), GetIndex(NoteBox)), "")
            If ValueMatches(value, "", False) Then
                SetControlText(TypeLabel, "")
                SetControlText(SubTypeLabel, "")
            ElseIf ValueMatches(value, "", False) Then
                SetControlText(TypeLabel, "")
                SetControlText(SubTypeLabel, "")
            End If
            SetControlText(UnitTextBox, ToStringValue(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_itemData), 0)), GetIndex(NoteBox)), "")))
            SetControlText(AmountTextBox, ToStringValue(GetRowValue(GetRowAt(GetRows(GetTableAt(GetTables(_itemData), 0)), GetIndex(NoteBox)), "")))
            ' Totals are recalculated after the unit and amount boxes are filled, so they use the
            ' new values.
            RecalculateTotals()
        End If
    End Sub

    Private Sub OnKeyDownSave(ByVal sender As Object, ByVal e As KeyEventArgs)
        If GetKeyCode(e) = Keys.S Then
            ' The sender is passed on so CommitRecord can check that the key came from
            ' PaymentTextBox.
            CommitRecord(sender)
        End If
    End Sub

    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        RecalculateTotals()
    End Sub

    Private Sub OnFormClosed(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        RecalculateTotalsWithDiscount()
    End Sub

    Private Sub OnKeyPressFilter(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' Enter fills a blank late-bound member of the sender before the keystroke is sent on.
        If GetKeyChar(e) = ChrW(13) Then
            If CompareStrings(TrimText(ToStringValue(GetMemberLate(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing))), "", False) = 0 Then
                SetMemberLate(sender, Nothing, "", New Object() {""}, Nothing, Nothing)
            End If
            SendKeysText("")
        End If
        ' Backspace is always accepted and skips every check below.
        If GetKeyChar(e) = ChrW(8) Then
            Return
        End If
        ' The decimal flag is reset whenever the late-bound test on the sender's value is false,
        ' so one point is allowed again.
        If ToBooleanValue(InvertValue(GetMemberLate(GetMemberLate(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing), Nothing, "", New Object() {""}, Nothing, Nothing, Nothing))) Then
            _hasDecimalPoint = False
        End If
        ' The first "." is accepted and sets the flag. A second "." then falls through to the
        ' IsAllowedKey check.
        If GetKeyChar(e) = "."c And Not _hasDecimalPoint Then
            _hasDecimalPoint = True
            Return
        End If
        ' The minus sign is accepted only in SignedValueTextBox and only once, tracked by
        ' _hasMinusSign the same way as the point.
        If IsSameControl(sender, SignedValueTextBox) Then
            If ToBooleanValue(InvertValue(GetMemberLate(GetMemberLate(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing), Nothing, "", New Object() {""}, Nothing, Nothing, Nothing))) Then
                _hasMinusSign = False
            End If
            If GetKeyChar(e) = "-"c And Not _hasMinusSign Then
                _hasMinusSign = True
                Return
            End If
        End If
        If Not AppSettings.IsAllowedKey(CharToText(GetKeyChar(e))) Then
            ' Replacing the key with ChrW(0) keeps any key IsAllowedKey rejects from being typed.
            SetKeyChar(e, ChrW(0))
        End If
    End Sub

    Private Sub OnQuantityLeave(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' On leaving, the box is rewritten through TextToNumber and NumberToText so it holds the
        ' normalized number form.
        SetControlText(NoteTextBox, NumberToText(TextToNumber(GetControlText(NoteTextBox))))
    End Sub

    Private Sub OnKeyPressEnter(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If GetKeyChar(e) = ChrW(13) Then
            SendKeysText("")
        End If
    End Sub

    Private Sub OnValidatingCode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Blank (after trimming) or numeric text passes. Anything else shows a message and moves
        ' focus back. e.Cancel is not set.
        If CompareStrings(TrimText(GetControlText(SignedValueTextBox)), "", False) <> 0 AndAlso Not IsNumber(GetControlText(SignedValueTextBox)) Then
            ShowMessage("", MsgBoxStyle.Information, Nothing)
            FocusControl(SignedValueTextBox)
        End If
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs)
        SetMemberLate(sender, Nothing, "", New Object() {True}, Nothing, Nothing)
        ' If the combined test on the sender's late-bound values is True, the member is reset to 0
        ' after it was set to True above.
        If ToBooleanValue(CombineValues(ObjectsEqual(GetMemberLate(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing), -1, False), CompareObjectWith(GetMemberLate(GetMemberLate(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing), Nothing, "", New Object() {}, Nothing, Nothing, Nothing), 0, False))) Then
            SetMemberLate(sender, Nothing, "", New Object() {0}, Nothing, Nothing)
        End If
    End Sub

End Class

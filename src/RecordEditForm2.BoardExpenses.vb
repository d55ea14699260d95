' Runs the board-expenses record screen. Selecting a grid row loads that record into the edit
' controls and resets the toolbar buttons, and a click can then start editing if the role and
' permission checks allow it. ShowReport queries by date range, text filters and branch, copies
' the rows into a typed dataset and shows them in a local report viewer. ExportToExcel writes the
' current grid to an xlsx file. The print and preview handlers need exactly one selected row whose
' focused value matches IdLabel. The handlers that build SQL all write the shared _commandText
' field just before running it through _database.
Imports System.ComponentModel
Imports Microsoft.Reporting.WinForms
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks

Partial Public Class RecordEditForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' MainGridView's selection drives loading, printing, preview and deletion, while
    ''' ItemComboBox's index is used directly as a row index into _lookupData.
    ''' </summary>
    Friend CaptionLabel As System.Windows.Forms.Label
    Friend SecondaryInfoBox As System.Windows.Forms.TextBox
    Friend ItemComboBox As System.Windows.Forms.ComboBox
    Friend MainGridControl As DevExpress.XtraGrid.GridControl
    Friend MainGridView As DevExpress.XtraGrid.Views.Grid.GridView

#Region "Grid_Boardexpenses"

    ''' <summary>
    ''' Loading and the button reset happen before the permission checks, so a refused user still
    ''' sees the record in browse state; EnterEditMode is reached only when both checks pass.
    ''' </summary>
    Private Sub OnNewRowClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MainGridView.GetSelectedRows.Length = 0 Then Exit Sub
        LoadRecord()
        Button2.Enabled = True
        _editButton.Enabled = True
        _deleteButton.Enabled = True
        Button5.Enabled = False
        _cancelButton.Enabled = False

        ' Users whose role index is 0 skip this gate; because this is And rather than AndAlso,
        ' CheckDelete is still evaluated for them.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.CheckDelete("boardexpenses") Then
            MsgBox("PlsMonthClosing", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Not AppSettings.CheckEdit("boardexpenses") Then
            MsgBox("PlsAdmin", MsgBoxStyle.Information)
            Exit Sub
        End If

        EnterEditMode()
    End Sub

    ''' <summary>
    ''' Does the same load and button reset as a click but never enters edit mode, so keyboard
    ''' navigation only browses.
    ''' </summary>
    Private Sub OnGridKeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If MainGridView.GetSelectedRows.Length = 0 Then Exit Sub
        LoadRecord()
        Button2.Enabled = True
        _editButton.Enabled = True
        _deleteButton.Enabled = True
        Button5.Enabled = False
        _cancelButton.Enabled = False
    End Sub

#End Region

    ''' <summary>
    ''' This and OnMoveLastClick pass the same arguments, so both buttons give the same result.
    ''' </summary>
    Private Sub OnMoveFirstClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RunDetailQuery("", "")
    End Sub

    Private Sub OnMoveLastClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RunDetailQuery("", "")
    End Sub

    Private Sub OnRefreshClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowReport()
    End Sub

    Public Sub ShowReport()
        ' Clearing first keeps rows from an earlier run from piling up, because FillDataSet adds
        ' to whatever the dataset already holds.
        _dataSetOne.Clear()
        ' Single quotes in the user text are doubled, so a quote typed into a filter cannot end
        ' the SQL literal early. TextBox1 is inserted twice and the dates use
        ' AppSettings.DateFormat.
        _commandText = "" & Format(_fromDatePicker.Value, AppSettings.DateFormat) & "" & Format(_toDatePicker.Value, AppSettings.DateFormat) & "" & Replace(Trim(TextBox1.Text), "'", "''") & "" & Replace(Trim(TextBox1.Text), "'", "''") & "" & Replace(Trim(TextBox2.Text), "'", "''") & "" & AppSettings.BranchId & ""
        _database.FillDataSet(_commandText, _dataSetOne)
        Dim reportData As New TypedDataSet()
        Dim source As ReportDataSource
        ' Select() with no filter returns every row of the first table, and ImportRow copies each
        ' row with its values into the typed table bound to the report.
        For Each row As DataRow In _dataSetOne.Tables(0).Select()
            reportData.Tables("").ImportRow(row)
        Next
        My.Forms.LocalReportForm.ReportViewer1.ProcessingMode = ProcessingMode.Local
        Dim report As LocalReport = My.Forms.LocalReportForm.ReportViewer1.LocalReport
        ' Drops the last nine characters of the startup folder path, so a 20-character path keeps
        ' its first 11. A path shorter than nine characters makes Strings.Left throw
        ' ArgumentException.
        report.ReportPath = Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & ""
        source = New ReportDataSource()
        source.Name = ""
        source.Value = reportData.Tables("")
        ' Clearing before adding leaves exactly one data source bound to the report.
        report.DataSources.Clear()
        report.DataSources.Add(source)
        My.Forms.LocalReportForm.ReportViewer1.LocalReport.Refresh()
        ' The dates go through CStr, so they appear in the current culture's format rather than
        ' AppSettings.DateFormat.
        report.SetParameters(New ReportParameter() {New ReportParameter("", AppSettings.CompanyName), New ReportParameter("", CStr(_fromDatePicker.Value)), New ReportParameter("", CStr(_toDatePicker.Value))})
        My.Forms.LocalReportForm.ReportViewer1.RefreshReport()
        My.Forms.LocalReportForm.Show()
    End Sub

    ''' <summary>
    ''' Nothing is exported if the dialog is cancelled. Otherwise the grid is wrapped in a printable
    ''' link inside a composite link, and pages must be created before ExportToXlsx can write them.
    ''' </summary>
    Public Sub ExportToExcel()
        Using dialog As New SaveFileDialog()
            dialog.Filter = ""
            If dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim printingSystem As New PrintingSystemBase()
                Dim composite As New CompositeLinkBase()
                composite.PrintingSystemBase = printingSystem
                Dim gridLink As New PrintableComponentLinkBase()
                gridLink.Component = MainGridControl
                composite.Links.Add(gridLink)
                Dim options As New XlsxExportOptions()
                ' SingleFilePageByPage writes every page of the document into one xlsx file.
                options.ExportMode = XlsxExportMode.SingleFilePageByPage
                composite.CreatePageForEachLink()
                composite.ExportToXlsx(dialog.FileName, options)
                composite.Dispose()
                printingSystem.Dispose()
            End If
        End Using
    End Sub

    Private Sub OnExportClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The grid is requeried first because ExportToExcel exports whatever MainGridControl shows
        ' at that moment.
        RunDetailQuery("", "Printing")
        ExportToExcel()
    End Sub

    Private Sub OnReturnDateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Adds Val(TextBox11) days to DatePicker. For example, "30" on 1 March gives 31 March,
        ' non-numeric text adds 0, and "1.5" adds 36 hours because Val returns a Double.
        DateTimePicker3.Value = DatePicker.Value.AddDays(Val(TextBox11.Text))
    End Sub

    Private Sub OnIssueDateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Recomputes the same date as OnReturnDateChanged, so either picker change keeps
        ' DateTimePicker3 in step.
        DateTimePicker3.Value = DatePicker.Value.AddDays(Val(TextBox11.Text))
    End Sub

    Private Sub OnItemChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Runs only for the SALES group, with an item selected and _editMode not -1.
        If AppSettings.UserGroup = "SALES" AndAlso Not (ItemComboBox.SelectedIndex = -1) And Not (_editMode = -1) Then
            Dim saleCode As Object

            ' The combo's SelectedIndex is used as the row index, so the combo items must be in
            ' the same order as the rows of _lookupData's first table.
            saleCode = _lookupData.Tables(0).Rows(ItemComboBox.SelectedIndex)("SALE_CODE")

            ' The comparison is late-bound on an Object; a code other than KD or MP leaves both
            ' labels as they were.
            If saleCode = "KD" Then
                Label10.Text = "KD"
                CaptionLabel.Text = "TP KD"
            ElseIf saleCode = "MP" Then
                Label10.Text = "MP"
                CaptionLabel.Text = "TP MP"
            End If

            ' CStr on a DBNull TEL or FAX value raises InvalidCastException before
            ' RecalculateAmounts is reached.
            PrimaryInfoBox.Text = CStr(_lookupData.Tables(0).Rows(ItemComboBox.SelectedIndex)("TEL"))
            SecondaryInfoBox.Text = CStr(_lookupData.Tables(0).Rows(ItemComboBox.SelectedIndex)("FAX"))

            RecalculateAmounts()
        End If
    End Sub

    Private Sub OnKeyDownSave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' No modifier keys are checked, so any KeyDown of S, with or without Ctrl, calls
        ' SaveRecord.
        If e.KeyCode = Keys.S Then SaveRecord()
    End Sub

    Private Sub OnQueryClosing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Neither closing handler sets e.Cancel, so the recalculation runs and closing still goes
        ' ahead.
        RecalculateAmounts()
    End Sub

    Private Sub OnClosing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        RecalculateTotals()
    End Sub

    Private Sub OnNumericKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then
            ' Every property access on sender is late-bound through CallByName, so sender must
            ' expose the named members at run time or a MissingMemberException follows.
            If Trim(CStr(CallByName(sender, "", CallType.Get))) = "" Then
                CallByName(sender, "", CallType.Let, "")
            End If
            SendKeys.Send("")
        End If
        ' Enter is not excluded here, so after forwarding a key it also goes through the numeric
        ' filter below.
        If e.KeyChar <> ChrW(8) Then
            If Not CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get, "") Then
                _decimalEntered = False
            End If
            ' Only the first decimal point is accepted and it sets the flag. A later point is then
            ' judged by IsNumericKey like any other key.
            If e.KeyChar = "."c And Not _decimalEntered Then
                _decimalEntered = True
                Exit Sub
            End If
            If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
                ' Setting KeyChar to ChrW(0) stops the rejected character from reaching the
                ' control.
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub OnRateLeave(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Normalises the text through Val, so "007" becomes "7", "12abc" becomes "12" and
        ' non-numeric text becomes "0".
        TextBox11.Text = CStr(Val(TextBox11.Text))
    End Sub

    Private Sub OnKeyPressEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then
            SendKeys.Send("")
        End If
    End Sub

    Private Sub OnRateValidating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' A blank rate is allowed. Non-numeric text shows a message and takes focus back, but
        ' e.Cancel is never set.
        If Trim(RateTextBox.Text) <> "" AndAlso Not IsNumeric(RateTextBox.Text) Then
            MsgBox("Error_E_mail", MsgBoxStyle.Information)
            RateTextBox.Focus()
        End If
    End Sub

    Private Sub OnPageSetupClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Works only through late binding on sender. The reset to 0 happens only when the first
        ' read returns -1 and the nested value is above 0.
        CallByName(sender, "", CallType.Let, True)
        If CallByName(sender, "", CallType.Get) = -1 And CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get) > 0 Then
            CallByName(sender, "", CallType.Let, 0)
        End If
    End Sub

    Private Sub OnPrintOptionOneClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MainGridView.SelectedRowsCount <> 1 Then Exit Sub
        ' The focused row must match the id loaded into IdLabel, which keeps the printed record
        ' the same as the one on screen.
        If MainGridView.GetFocusedRowCellValue("") = Val(IdLabel.Text) Then
            Dim ds As DataSet = New DataSet()
            _commandText = ""
            _database.FillDataSet(_commandText, ds)
            ' The prompt reads rows 0 to 2, so the query must return at least three rows or
            ' Rows(n) throws. The default answer is 1.
            Dim choice As String = InputBox("" & ds.Tables(0).Rows(0)("") & "" & "" & ds.Tables(0).Rows(1)("") & "" & "" & ds.Tables(0).Rows(2)("") & "" & "", "", 1)
            Select Case choice
                Case ""
                    PrintRecord(CInt(Val(IdLabel.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(0)("")), False)
                Case ""
                    PrintRecord(CInt(Val(IdLabel.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(1)("")), False)
                Case ""
                    PrintRecord(CInt(Val(IdLabel.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(2)("")), False)
                Case ""
                    ' This choice prints the record three times in row order, once for each value
                    ' from the three rows.
                    PrintRecord(CInt(Val(IdLabel.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(0)("")), False)
                    PrintRecord(CInt(Val(IdLabel.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(1)("")), False)
                    PrintRecord(CInt(Val(IdLabel.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(2)("")), False)
                Case Else
                    MsgBox("", MsgBoxStyle.Information)
            End Select
        Else
            MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as option one, including the False final argument to PrintRecord.
    ''' </summary>
    Private Sub OnPrintOptionTwoClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MainGridView.SelectedRowsCount <> 1 Then Exit Sub
        If MainGridView.GetFocusedRowCellValue("") = Val(IdLabel.Text) Then
            Dim ds As DataSet = New DataSet()
            _commandText = ""
            _database.FillDataSet(_commandText, ds)
            Dim choice As String = InputBox("" & ds.Tables(0).Rows(0)("") & "" & "" & ds.Tables(0).Rows(1)("") & "" & "" & ds.Tables(0).Rows(2)("") & "" & "", "", 1)
            Select Case choice
                Case ""
                    PrintRecord(CInt(Val(IdLabel.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(0)("")), False)
                Case ""
                    PrintRecord(CInt(Val(IdLabel.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(1)("")), False)
                Case ""
                    PrintRecord(CInt(Val(IdLabel.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(2)("")), False)
                Case ""
                    PrintRecord(CInt(Val(IdLabel.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(0)("")), False)
                    PrintRecord(CInt(Val(IdLabel.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(1)("")), False)
                    PrintRecord(CInt(Val(IdLabel.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(2)("")), False)
                Case Else
                    MsgBox("", MsgBoxStyle.Information)
            End Select
        Else
            MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Differs from options one and two only in passing True as the last PrintRecord argument.
    ''' </summary>
    Private Sub OnPrintOptionThreeClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MainGridView.SelectedRowsCount <> 1 Then Exit Sub
        If MainGridView.GetFocusedRowCellValue("") = Val(IdLabel.Text) Then
            Dim ds As DataSet = New DataSet()
            _commandText = ""
            _database.FillDataSet(_commandText, ds)
            Dim choice As String = InputBox("" & ds.Tables(0).Rows(0)("") & "" & "" & ds.Tables(0).Rows(1)("") & "" & "" & ds.Tables(0).Rows(2)("") & "" & "", "", 1)
            Select Case choice
                Case ""
                    PrintRecord(CInt(Val(IdLabel.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(0)("")), True)
                Case ""
                    PrintRecord(CInt(Val(IdLabel.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(1)("")), True)
                Case ""
                    PrintRecord(CInt(Val(IdLabel.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(2)("")), True)
                Case ""
                    PrintRecord(CInt(Val(IdLabel.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(0)("")), True)
                    PrintRecord(CInt(Val(IdLabel.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(1)("")), True)
                    PrintRecord(CInt(Val(IdLabel.Text)), False, True, AppSettings.PrinterName, CStr(ds.Tables(0).Rows(2)("")), True)
                Case Else
                    MsgBox("", MsgBoxStyle.Information)
            End Select
        Else
            MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub OnPreviewClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Does nothing without a message unless exactly one row is selected; a focused row that
        ' does not match IdLabel shows a message instead.
        If MainGridView.SelectedRowsCount = 1 Then
            If MainGridView.GetFocusedRowCellValue("") = Val(IdLabel.Text) Then
                PreviewRecord(CInt(Val(IdLabel.Text)), False, True, "")
            Else
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub OnDeleteClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MainGridView.SelectedRowsCount <> 1 Then Exit Sub
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim ds As DataSet = New DataSet()
            _commandText = "" & Val(IdLabel.Text) & ""
            _database.FillDataSet(_commandText, ds)
            ' Zero matching rows shows a message and deletes nothing. More than one row matches no
            ' Case, so nothing is deleted and no message appears.
            Select Case ds.Tables(0).Rows.Count
                Case 0
                    MsgBox("", MsgBoxStyle.Information)
                Case 1
                    ' The three statements run one after another, using values from the single row
                    ' that was found. The grid is then reloaded with the default filter.
                    _commandText = "" & ds.Tables(0).Rows(0)("") & "" & ds.Tables(0).Rows(0)("") & "" & Val(IdLabel.Text)
                    _database.ExecuteNonQuery(_commandText)
                    _commandText = "" & ds.Tables(0).Rows(0)("")
                    _database.ExecuteNonQuery(_commandText)
                    _commandText = "" & ds.Tables(0).Rows(0)("")
                    _database.ExecuteNonQuery(_commandText)
                    MsgBox("", MsgBoxStyle.Information)
                    RunDetailQuery(AppSettings.DefaultFilter, "")
            End Select
        End If
    End Sub

End Class

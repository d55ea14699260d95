' Backs a data entry form with two grids: an item grid whose focused row picks the record, and a
' detail grid whose checked rows feed the totals. RecalculateTotals sums checked detail rows into
' addition, net and final amounts shown in text boxes. Grid and keyboard handlers keep buttons,
' captions and input characters in step with the form state. ShowReport builds either a Stimulsoft
' or a Crystal Reports report for one record or for every item row, then prints it or shows it in
' a viewer. The current record id lives in CodeLabel.Text, and statements share _sqlText and
' _dataAccess.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class DataEntryForm8
    Inherits Form

    ''' <summary>
    ''' The amount text boxes are parsed with Val, so only a leading numeric part counts and text
    ''' with none counts as 0.
    ''' </summary>
    Friend txtSalary As TextBox
    Friend txtTotalAddition As TextBox
    Friend txtHousing As TextBox
    Friend txtOtherBonus As TextBox
    Friend txtAllowances As TextBox
    Friend txtNetRemuneration As TextBox
    Friend txtTotalDiscount As TextBox
    Friend txtFinacialRevenues As TextBox
    ''' <summary>
    ''' GridControl1 is the component that ExportToExcel writes out.
    ''' </summary>
    Friend GridControl1 As DevExpress.XtraGrid.GridControl
    Friend txtLoans As TextBox
    Friend NewButton As DevExpress.XtraEditors.SimpleButton
    Friend SelectAllCheckBox As CheckBox

    ''' <summary>
    ''' Only rows whose Check cell is True count. Example: checked rows worth 100 and 50, unit 1000,
    ''' allowances 200, loans 100 and the other inputs 0 give addition 150 and net 1250. With
    ''' discount 50 the final amount is 1200.
    ''' </summary>
    Public Sub RecalculateTotals()
        Dim iNumcheck As Integer = 0
        Dim addition_Val As Double = 0
        For i As Integer = 0 To _detailGridView.RowCount - 1 Step +1
            If _detailGridView.GetRowCellValue(i, "Check") = True Then
                addition_Val = addition_Val + Val(_detailGridView.GetRowCellValue(i, "Value"))
                iNumcheck = iNumcheck + 1
            End If

        Next
        txtTotalAddition.Text = Format(addition_Val, AppSettings.NumberFormat)
        txtNetRemuneration.Text = Format(Val(UnitTextBox.Text) + Val(txtAllowances.Text) + Val(txtOtherBonus.Text) + Val(txtHousing.Text) + Val(KindValueTextBox.Text) + addition_Val - Val(txtLoans.Text), AppSettings.MoneyFormat)
        ' This reads back the net figure written on the line above, so the two assignments must
        ' stay in this order.
        WeightTextBox.Text = Format(Val(txtNetRemuneration.Text) - Val(txtTotalDiscount.Text) - Val(AdvanceTextBox.Text) - Val(LengthTextBox.Text) + Val(txtFinacialRevenues.Text), AppSettings.MoneyFormat)
        ' The count of checked rows is assigned to the label text by implicit conversion.
        _countLabel.Text = iNumcheck
    End Sub

    ''' <summary>
    ''' A report opens only when exactly one row is selected and its ID matches the record in
    ''' CodeLabel. The arguments choose the single-record path and the viewer instead of the
    ''' printer.
    ''' </summary>
    Private Sub OnMainGridDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If ItemGridView.SelectedRowsCount = 1 Then
            If ItemGridView.GetFocusedRowCellValue("ID") = Val(CodeLabel.Text) Then
                Call ShowReport(Val(CodeLabel.Text), False, True, False)
            Else
                MsgBox("No valid data to show", MsgBoxStyle.Information)
            End If
        End If

    End Sub

    Private Sub OnDetailGridContextMenu(ByVal sender As Object, ByVal e As System.EventArgs)
        AppSettings.ShowGridOptions(_detailGridView, "", Me)
    End Sub

    Private Sub OnMainGridContextMenu(ByVal sender As Object, ByVal e As System.EventArgs)
        AppSettings.ShowGridOptions(ItemGridView, "", Me)
    End Sub

    Private Sub OnDetailGridKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape moves focus out of the grid to the total addition box.
                txtTotalAddition.Focus()
            ' F2 renames the focused column's caption, offering its field name as the default.
            ' Cancelling InputBox returns an empty string, and that empty string leaves the
            ' caption as it is.
            Case Keys.F2
                Dim newCaption As String = InputBox("", "", _detailGridView.FocusedColumn.FieldName)
                If newCaption <> "" Then _detailGridView.FocusedColumn.Caption = newCaption
        End Select
    End Sub

    ''' <summary>
    ''' R runs a confirmed sequence of two statements around SaveOrderItem, and T inserts detail
    ''' rows counted by category. F2 renames a column caption in the same way as the detail grid.
    ''' </summary>
    Private Sub OnMainGridKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.R
                If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' The first statement runs before SaveOrderItem. The second, which adds the
                    ' current record id, runs after it.
                    _sqlText = "" & _balanceAmount & "" & _maxValue & "" & _defaultValue & ""
                    _dataAccess.ExecuteNonQuery(_sqlText)
                    SaveOrderItem("", CInt(Val(CodeLabel.Text)))
                    _sqlText = "" & _balanceAmount & "" & _maxValue & "" & _defaultValue & "" & Val(CodeLabel.Text)
                    _dataAccess.ExecuteNonQuery(_sqlText)
                End If
            Case Keys.T
                Dim detailCount As Integer
                ' Category text that matches no case shows a message, returns focus to the combo
                ' box and leaves before any confirmation or statement.
                Select Case CategoryComboBox.Text
                    Case ""
                        detailCount = CountByCode("")
                    Case ""
                        detailCount = CountByCode("")
                    Case Else
                        MsgBox("", MsgBoxStyle.Information)
                        CategoryComboBox.Focus()
                        Exit Sub
                End Select
                If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    _sqlText = "" & PrimaryLookUp.EditValue & "" & Val(CodeLabel.Text)
                    _dataAccess.ExecuteNonQuery(_sqlText)
                    ' InsertOrderDetail receives the count chosen above and the current record id.
                    InsertOrderDetail(_branchCode, _nameText, detailCount, CInt(Val(CodeLabel.Text)))
                    MsgBox("", MsgBoxStyle.Information)
                End If
            Case Keys.F2
                Dim newCaption As String = InputBox("", "", ItemGridView.FocusedColumn.FieldName)
                If newCaption <> "" Then ItemGridView.FocusedColumn.Caption = newCaption
        End Select
    End Sub

    Private Sub OnRefreshClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Invokes a method on the sender, late-bound by name.
        CallByName(sender, "", CallType.Method)
    End Sub

    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        UpdateStatusPanel(False)
    End Sub

    ''' <summary>
    ''' On Enter, a blank sender value is first given a default, and then keys are sent. Any key
    ''' other than Backspace is suppressed by setting KeyChar to NullChar unless IsDigitCode accepts
    ''' its code.
    ''' </summary>
    Private Sub OnNumericKeyPress2(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then
            If Trim(CStr(CallByName(sender, "", CallType.Get))) = "" Then
                CallByName(sender, "", CallType.Let, "")
            End If
            SendKeys.Send("")
        End If
        If e.KeyChar <> ControlChars.Back AndAlso Not AppSettings.IsDigitCode(Asc(e.KeyChar)) Then
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub

    ''' <summary>
    ''' One '.' and one '-' are allowed per entry, tracked by _decimalEntered and _isDirty. Example:
    ''' in "1.5." the first '.' is let through and sets the flag. The second skips that branch and
    ''' is kept only if IsDigitCode accepts it.
    ''' </summary>
    Private Sub OnDecimalKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then
            SendKeys.Send("")
        End If
        ' Backspace always passes through untouched and leaves both flags as they are.
        If e.KeyChar = ControlChars.Back Then
            Exit Sub
        End If
        ' The flags reset whenever this nested late-bound lookup on the sender gives False, so
        ' they follow the control's state rather than only the keystroke history.
        If Not CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get, "") Then
            _decimalEntered = False
        End If
        If e.KeyChar = "."c And Not _decimalEntered Then
            _decimalEntered = True
            Exit Sub
        End If
        If Not CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get, "") Then
            _isDirty = False
        End If
        ' A '-' is accepted at any caret position, because only the flag is checked.
        If e.KeyChar = "-"c And Not _isDirty Then
            _isDirty = True
            Exit Sub
        End If
        If Not AppSettings.IsDigitCode(Asc(e.KeyChar)) Then
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub

    Private Sub ShowDetailDialog(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Opens only when a record is loaded, that is, when CodeLabel parses to more than 0.
        ' ShowDialog blocks until the dialog closes.
        If Val(CodeLabel.Text) > 0 Then
            Dim dialogPosition As New Point(CInt(Me.Location.X / 2 + 400), CInt(Location.Y / 2 + 120))
            AppSettings.currentMode = ""
            My.Forms.DetailDialog.ShowDialog()
        End If
    End Sub

    Private Sub OnGridKeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    Private Sub OnPreviewClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Record id 0 with useAllRows True makes the Stimulsoft path list every item row. The
        ' Crystal path passes 0 into its query.
        ShowReport(0, False, True, True)
    End Sub

    ''' <summary>
    ''' Writes the checkbox state into a cell of every detail row. Totals are not recalculated here.
    ''' </summary>
    Private Sub OnSelectAllCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If SelectAllCheckBox.Checked Then
            For i As Integer = 0 To _detailGridView.RowCount - 1
                _detailGridView.SetRowCellValue(i, "", True)
            Next
        Else
            For i As Integer = 0 To _detailGridView.RowCount - 1
                _detailGridView.SetRowCellValue(i, "", False)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Nothing is exported if the save dialog is cancelled. The grid is wrapped in a composite link
    ''' and written as one xlsx file, page by page.
    ''' </summary>
    Public Sub ExportToExcel()
        Using novoSaveFile As New SaveFileDialog
            novoSaveFile.Filter = ""
            If novoSaveFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim novoPrintingSystem As New DevExpress.XtraPrinting.PrintingSystemBase
                Dim novoNovoCompositeLinkBase As New DevExpress.XtraPrintingLinks.CompositeLinkBase
                novoNovoCompositeLinkBase.PrintingSystemBase = novoPrintingSystem
                Dim novoPrintableComponentLinkBase1 As New DevExpress.XtraPrintingLinks.PrintableComponentLinkBase

                novoPrintableComponentLinkBase1.Component = GridControl1
                novoNovoCompositeLinkBase.Links.Add(novoPrintableComponentLinkBase1)
                Dim prt_opt As New DevExpress.XtraPrinting.XlsxExportOptions
                prt_opt.ExportMode = DevExpress.XtraPrinting.XlsxExportMode.SingleFilePageByPage
                ' Pages must be created for the links before ExportToXlsx can write them.
                novoNovoCompositeLinkBase.CreatePageForEachLink()
                novoNovoCompositeLinkBase.ExportToXlsx(novoSaveFile.FileName, prt_opt)
            End If
        End Using
    End Sub

    Private Sub OnExportClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The grid is reloaded first so the exported file shows freshly loaded rows.
        LoadGridRecords("")
        ExportToExcel()
    End Sub

    Private Sub OnMainGridRowActivated(ByVal sender As Object, ByVal e As System.EventArgs)
        If ItemGridView.SelectedRowsCount = 1 Then
            ' Makes the same check as the double-click handler, comparing a focused cell with the
            ' record in CodeLabel.
            If ItemGridView.GetFocusedRowCellValue("") = Val(CodeLabel.Text) Then
                Call ShowReport(Val(CodeLabel.Text), False, True, False)
            Else
                MsgBox("", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Whenever a row is selected, the record is loaded into the editors. Edit, Save and Delete are
    ''' enabled, and New and Close are disabled.
    ''' </summary>
    Private Sub OnMainGridFocusedRowChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If ItemGridView.GetSelectedRows().Length <> 0 Then
            ShowSelectedRecord()
            EditButton.Enabled = True
            _saveButton.Enabled = True
            DeleteButton.Enabled = True
            NewButton.Enabled = False
            CloseButton.Enabled = False
        End If
    End Sub

    Private Sub OnEditModeEntered(ByVal sender As Object, ByVal e As System.EventArgs)
        If ItemGridView.GetSelectedRows().Length <> 0 Then
            ShowSelectedRecord()
            EditButton.Enabled = True
            _saveButton.Enabled = True
            DeleteButton.Enabled = True
            NewButton.Enabled = False
            CloseButton.Enabled = False
            ' The buttons are already enabled before these permission checks. Because this uses
            ' And, HasPermission is called even when the role index is 0.
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasPermission("") Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            If Not AppSettings.CanEdit("") Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Browse mode is entered only after both permission checks pass.
            EnterBrowseMode()
        End If
    End Sub

    Private Sub OnMainGridKeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If ItemGridView.GetSelectedRows().Length <> 0 Then
            ShowSelectedRecord()
            EditButton.Enabled = True
            _saveButton.Enabled = True
            DeleteButton.Enabled = True
            NewButton.Enabled = False
            CloseButton.Enabled = False
        End If
    End Sub

    Private Sub OnRemarksValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' The default answer is "1", which copies the net amount into the salary box, for example
        ' "1250.00" becomes 1250. "2" copies the unit value. Any other answer, including Cancel,
        ' leaves the salary unchanged. e.Cancel is never set, so validation never blocks focus.
        Dim choice As String = InputBox("" & txtNetRemuneration.Text & "" & UnitTextBox.Text & "", "", CStr(1))
        If choice = CStr(1) Then
            txtSalary.Text = Val(txtNetRemuneration.Text)
        ElseIf choice = CStr(2) Then
            txtSalary.Text = Val(UnitTextBox.Text)
        End If
    End Sub

    ''' <summary>
    ''' Takes one of two paths depending on the report file name. The Stimulsoft branch always
    ''' returns before the Crystal code.
    ''' </summary>
    Public Sub ShowReport(ByVal recordId As Integer, ByVal sendToPrinter As Boolean, ByVal openViewer As Boolean, ByVal useAllRows As Boolean)
        Dim ds As DataSet
        Dim typedData As TypedDataSet
        Dim report As ReportDocument
        Dim paramValues As ParameterValues
        Dim discreteValue As ParameterDiscreteValue

        If AppSettings.ReportFileName.Contains("") Then
            Dim stiReport As New Stimulsoft.Report.StiReport
            ' The path drops the last 9 characters of Application.StartupPath and appends
            ' ReportFileName. The Crystal branch builds it the same way.
            stiReport.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & AppSettings.ReportFileName)
            stiReport.Compile()
            Dim viewer As ReportViewerForm
            ' Every SQL database in the compiled dictionary gets the application connection
            ' string.
            For Each database As Stimulsoft.Report.Dictionary.StiSqlDatabase In stiReport.CompiledReport.Dictionary.Databases
                database.ConnectionString = AppSettings.ConnectionString
            Next
            stiReport("") = AppSettings.CompanyName
            stiReport("") = AppSettings.BranchId
            If Not useAllRows Then
                stiReport("") = "" & recordId
            Else
                Dim idList As String = ""
                ' Each row's value is appended, with the separator placed only between values, so
                ' the first value has none before it.
                For i As Integer = 0 To ItemGridView.RowCount - 1
                    If idList <> "" Then
                        idList = CStr(idList & "" & ItemGridView.GetRowCellValue(i, ""))
                    Else
                        idList = CStr(ItemGridView.GetRowCellValue(i, ""))
                    End If
                Next
                stiReport("") = "" & idList & ""
            End If
            stiReport("") = AppSettings.CompanyAddress
            stiReport("") = AppSettings.CompanyPhone
            stiReport("") = AppSettings.UserName
            ' The amount in words always comes from the focused item row, even when every row is
            ' listed.
            stiReport("") = AppSettings.AmountToWords(CDec(Val(ItemGridView.GetFocusedRowCellValue(""))))
            stiReport.Render(False)
            stiReport.Dictionary.Synchronize()
            viewer = New ReportViewerForm("", Nothing, "", sendToPrinter)
            viewer.StiViewer.Report = stiReport
            DirectCast(viewer.StiViewer, Control).Refresh()
            viewer.MdiParent = My.Forms.SessionInfo
            ' When printing, the viewer is created and parented but never shown.
            If sendToPrinter Then
                stiReport.Print(True)
                Exit Sub
            End If
            viewer.Show()
            Exit Sub
        End If

        ' Row 0 of the result is read below for the amount parameter, so the query must return at
        ' least one row.
        ds = New DataSet
        _sqlText = "" & recordId
        _dataAccess.FillDataSet(_sqlText, ds)
        typedData = New TypedDataSet
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            typedData.ReportTables("").Rows.Add()
            For j As Integer = 0 To ds.Tables(0).Columns.Count - 1
                ' Cells are copied by column position, so the query's column order must match the
                ' typed table.
                typedData.ReportTables("").Rows(i)(j) = ds.Tables(0).Rows(i)(j)
            Next
        Next

        report = New ReportDocument
        report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & AppSettings.ReportFileName)
        report.SetDataSource(typedData)
        paramValues = New ParameterValues
        ' Each parameter block sets the shared discrete value, clears the parameter's current
        ' values, adds the value and applies it.
        discreteValue = New ParameterDiscreteValue
        Dim paramFields As New ParameterFields
        Dim paramField As New ParameterField
        Dim rangeValue As New ParameterRangeValue

        discreteValue.Value = AppSettings.AmountToWords(CDec(Val(ds.Tables(0).Rows(0)(""))))
        Dim amountParam As ParameterFieldDefinition = report.DataDefinition.ParameterFields("")
        paramValues = amountParam.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        amountParam.ApplyCurrentValues(paramValues)

        discreteValue.Value = AppSettings.CompanyName
        Dim companyParam As ParameterFieldDefinition = report.DataDefinition.ParameterFields("")
        paramValues = companyParam.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        companyParam.ApplyCurrentValues(paramValues)

        discreteValue.Value = AppSettings.CompanyAddress
        Dim addressParam As ParameterFieldDefinition = report.DataDefinition.ParameterFields("")
        paramValues = addressParam.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        addressParam.ApplyCurrentValues(paramValues)

        discreteValue.Value = AppSettings.CompanyPhone
        Dim phoneParam As ParameterFieldDefinition = report.DataDefinition.ParameterFields("")
        paramValues = phoneParam.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        phoneParam.ApplyCurrentValues(paramValues)

        discreteValue.Value = AppSettings.UserName
        Dim userParam As ParameterFieldDefinition = report.DataDefinition.ParameterFields("")
        paramValues = userParam.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        userParam.ApplyCurrentValues(paramValues)

        ' With openViewer, printing sends one copy with no prompt and then disposes the report.
        ' Otherwise the report stays alive as the Crystal viewer's source.
        If openViewer Then
            If sendToPrinter Then
                report.PrintToPrinter(1, False, 0, 0)
                report.Close()
                report.Dispose()
                Exit Sub
            End If
            My.Forms.ReportConfig.CrystalViewer.ReportSource = report
            DirectCast(My.Forms.ReportConfig.CrystalViewer, Control).Refresh()
            My.Forms.ReportConfig.Show()
            Exit Sub
        End If

        ' Blank input or Cancel gives 0, and nothing happens. "1" prints PrintCopies copies and
        ' "2" opens the preview.
        Select Case Math.Round(Val(InputBox("" & AppSettings.PrintCopies & "", "", "")))
            ' The answer is rounded, so "1.4" becomes 1 and prints.
            Case 1
                ' PrintCopies is parsed with Val and converted with CInt to give the copy count.
                report.PrintToPrinter(CInt(Val(AppSettings.PrintCopies)), False, 0, 0)
                report.Close()
                report.Dispose()
            Case 2
                My.Forms.ReportConfig.CrystalViewer.ReportSource = report
                DirectCast(My.Forms.ReportConfig.CrystalViewer, Control).Refresh()
                My.Forms.ReportConfig.Show()
            Case Else
                report.Close()
                report.Dispose()
        End Select
    End Sub

    Private Sub OnFocusEnterHighlight(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The enter and leave handlers set the same sender property, so a highlighted control
        ' returns to white when focus leaves.
        CallByName(sender, "", CallType.Let, Color.Aquamarine)
    End Sub

    Private Sub OnFocusLeaveHighlight(ByVal sender As Object, ByVal e As System.EventArgs)
        CallByName(sender, "", CallType.Let, Color.White)
    End Sub

End Class

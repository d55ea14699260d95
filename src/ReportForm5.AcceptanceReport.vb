' Handles a warehouse acceptance/receipt form's events: printing acceptance reports for the
' selected result row, deleting an arrangement, highlighting cells, validating the receipt number,
' exporting grids, opening the edit form and syncing lookups. The two print handlers follow the
' same path: confirm that exactly one result row is selected and that it matches the detail id in
' DetailIdLabel, load a dataset by command name, build a prompt from its first table, then map the
' input-box answer to PrintReport calls. Every database call goes through the shared sqlText
' field, which each handler overwrites just before it calls dataAccess.
Imports System.ComponentModel

Partial Public Class ReportForm5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the command text of the most recent database call. Each handler assigns it right
    ''' before use, so its value between calls has no meaning.
    ''' </summary>
    Private sqlText As String
    ''' <summary>
    ''' Its text is parsed as the arrangement id that the delete command is built from.
    ''' </summary>
    Friend ArrangeIdLabel As System.Windows.Forms.Label
    Friend ResultsGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend ImportFileDialog As System.Windows.Forms.OpenFileDialog
    Friend PreviewGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend ItemLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend GoodsLookUp As DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' Its text is parsed as a number and compared with the focused grid row to confirm the
    ''' selection. It is also the id passed to PrintReport.
    ''' </summary>
    Friend DetailIdLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A parsed value above zero is required before deletion is offered.
    ''' </summary>
    Friend CountTextBox As System.Windows.Forms.TextBox
    Friend ReceiptNumberTextBox As System.Windows.Forms.TextBox

    Private Sub ApplyPrimary(sender As Object, e As EventArgs)
        ' Does nothing unless exactly one row is selected, so a multi-selection never reaches the
        ' print step.
        If GetSelectedRowCount(ResultsGridView) <> 1 Then Return
        ' Matches on the "matk" column, whereas ApplySecondary matches on "id".
        If IsEqualObject(GetFocusedCellValue(ResultsGridView, "matk"), ParseNumber(GetControlText(DetailIdLabel)), False) Then
            Dim data As DataSet = CreateDataSet()
            sqlText = "loadNghiemThu"
            dataAccess.LoadDataSet(sqlText, data)
            ' Reads rows 0 through 3 of the first table, so that table is expected to hold at
            ' least four rows. Each row contributes one value, picked by its own column name,
            ' after its label line.
            Dim prompt As String = ToStringValue(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects("Số phiếu xuất kho" & vbLf & "Người thực nhập" & vbLf,
                GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 0), "ghichu")), vbLf),
                "Người xuất kho" & vbLf), GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 1), "ghichu")), vbLf),
                "Nơi nhập kho" & vbLf), GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 2), "nhacungcap")), ", "),
                "Nơi xuất kho" & vbLf), GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 3), "diengiai")), vbLf), vbLf))
            ' The returned string is matched exactly against OK, YES, NO, CANCEL and ALL, and any
            ' other answer falls through to the not-implemented message.
            Dim choice As String = ShowInputBox(prompt, "tiếp tục", NumberToString(1), -1, -1)
            Select Case choice
                Case "OK"
                    ' The detail id is parsed, rounded and converted to Integer, so a label
                    ' reading 42 passes 42. The true/true and trailing false flags are what
                    ' distinguish this handler's printing from ApplySecondary's.
                    PrintReport(CInt(RoundNumber(ParseNumber(GetControlText(DetailIdLabel)))), True, True, AppSettings.ReportPath, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 0), "tennhacungcap")), False)
                Case "YES"
                    PrintReport(CInt(RoundNumber(ParseNumber(GetControlText(DetailIdLabel)))), True, True, AppSettings.ReportPath, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 1), "diengiai")), False)
                Case "NO"
                    PrintReport(CInt(RoundNumber(ParseNumber(GetControlText(DetailIdLabel)))), True, True, AppSettings.ReportPath, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 2), "diengiai")), False)
                Case "CANCEL"
                    PrintReport(CInt(RoundNumber(ParseNumber(GetControlText(DetailIdLabel)))), True, True, AppSettings.ReportPath, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 3), "ghichu")), False)
                Case "ALL"
                    ' ALL prints four reports in row order 0 to 3, each with a different row's
                    ' text as the fifth argument.
                    PrintReport(CInt(RoundNumber(ParseNumber(GetControlText(DetailIdLabel)))), True, True, AppSettings.ReportPath, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 0), "tennhacungcap")), False)
                    PrintReport(CInt(RoundNumber(ParseNumber(GetControlText(DetailIdLabel)))), True, True, AppSettings.ReportPath, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 1), "nhacungcap")), False)
                    PrintReport(CInt(RoundNumber(ParseNumber(GetControlText(DetailIdLabel)))), True, True, AppSettings.ReportPath, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 2), "nhacungcap")), False)
                    PrintReport(CInt(RoundNumber(ParseNumber(GetControlText(DetailIdLabel)))), True, True, AppSettings.ReportPath, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 3), "diengiai")), False)
                Case Else
                    ShowMessageBox("Chưa triển khai chức năng này!", MsgBoxStyle.Information, Nothing)
            End Select
        Else
            ShowMessageBox("Không tìm thấy ID Detail", MsgBoxStyle.Information, Nothing)
        End If
    End Sub

    Private Sub ApplySecondary(sender As Object, e As EventArgs)
        If GetSelectedRowCount(ResultsGridView) <> 1 Then Return
        ' Unlike ApplyPrimary, this compares the focused "id" cell and later loads
        ' "loadNghiemThu_1".
        If IsEqualObject(GetFocusedCellValue(ResultsGridView, "id"), ParseNumber(GetControlText(DetailIdLabel)), False) Then
            Dim data As DataSet = CreateDataSet()
            sqlText = "loadNghiemThu_1"
            dataAccess.LoadDataSet(sqlText, data)
            Dim prompt As String = ToStringValue(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects("Số phiếu xuất kho" & vbLf & "Người thực nhập" & vbLf,
                GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 0), "diengiai")), vbLf),
                "Người xuất kho" & vbLf), GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 1), "diengiai")), vbLf),
                "Nơi nhập kho" & vbLf), GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 2), "diengiai")), vbLf),
                "Nơi xuất kho" & vbLf), GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 3), "tennhacungcap")), vbLf), vbLf))
            Dim choice As String = ShowInputBox(prompt, "tiếp tục", NumberToString(1), -1, -1)
            Select Case choice
                Case "OK"
                    ' The second argument is False and the last is True here, the reverse of
                    ' ApplyPrimary. The rest of the call shape is the same.
                    PrintReport(CInt(RoundNumber(ParseNumber(GetControlText(DetailIdLabel)))), False, True, AppSettings.ReportPath, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 0), "tennhacungcap")), True)
                Case "YES"
                    PrintReport(CInt(RoundNumber(ParseNumber(GetControlText(DetailIdLabel)))), False, True, AppSettings.ReportPath, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 1), "diengiai")), True)
                Case "NO"
                    PrintReport(CInt(RoundNumber(ParseNumber(GetControlText(DetailIdLabel)))), False, True, AppSettings.ReportPath, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 2), "nhacungcap")), True)
                Case "CANCEL"
                    PrintReport(CInt(RoundNumber(ParseNumber(GetControlText(DetailIdLabel)))), False, True, AppSettings.ReportPath, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 3), "diengiai")), True)
                Case "ALL"
                    PrintReport(CInt(RoundNumber(ParseNumber(GetControlText(DetailIdLabel)))), False, True, AppSettings.ReportPath, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 0), "diengiai")), True)
                    PrintReport(CInt(RoundNumber(ParseNumber(GetControlText(DetailIdLabel)))), False, True, AppSettings.ReportPath, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 1), "diengiai")), True)
                    PrintReport(CInt(RoundNumber(ParseNumber(GetControlText(DetailIdLabel)))), False, True, AppSettings.ReportPath, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 2), "tennhacungcap")), True)
                    PrintReport(CInt(RoundNumber(ParseNumber(GetControlText(DetailIdLabel)))), False, True, AppSettings.ReportPath, ToStringValue(GetRowValueByName(GetDataRow(GetRows(GetDataTable(GetDataTables(data), 0)), 3), "diengiai")), True)
                Case Else
                    ShowMessageBox("Chưa triển khai chức năng này!", MsgBoxStyle.Information, Nothing)
            End Select
        Else
            ShowMessageBox("Không tìm thấy ID Detail", MsgBoxStyle.Information, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Recalculates the primary totals and then the secondary totals when the form closes, in the
    ''' same order used during validation.
    ''' </summary>
    Private Sub HandleClosing(sender As Object, e As CancelEventArgs)
        RecalculateTotalsPrimary()
        RecalculateTotalsSecondary()
    End Sub

    Private Sub HandleValidating(sender As Object, e As CancelEventArgs)
        RecalculateTotalsPrimary()
        RecalculateTotalsSecondary()
    End Sub

    Private Sub ConfirmDeleteOnKey(sender As Object, e As KeyEventArgs)
        ' Deletion is bound to the Z key and needs a positive count plus a Yes answer before
        ' anything runs.
        If GetKeyCode(e) = Keys.Z Then
            If ParseNumber(GetControlText(CountTextBox)) > 0 Then
                If ShowMessageBox("Bạn có chắc muốn xóa dữ liệu?", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                    ' Builds the command text from "deArrangeWH " followed by the arrangement id
                    ' rendered as text.
                    sqlText = ConcatText("deArrangeWH ", NumberToText(ParseNumber(GetControlText(ArrangeIdLabel))))
                    dataAccess.ExecuteNonQuery(sqlText)
                    ' Tabs are cleared before the report is re-run with the default filter, so the
                    ' refreshed list no longer shows the deleted arrangement.
                    ClearAndHideTabs()
                    RunReport(AppSettings.DefaultFilter, 0)
                End If
            End If
        End If
    End Sub

    Private Sub MarkAquamarine(sender As Object, e As EventArgs)
        ' Late-bound call, so whatever raises this event must expose a "highlight_cell" member
        ' that accepts a Color at run time.
        LateSet(sender, Nothing, "highlight_cell", New Object() {Color.Aquamarine}, Nothing, Nothing)
    End Sub

    Private Sub ResetHighlight(sender As Object, e As EventArgs)
        ' Mirror of MarkAquamarine, restoring the cell through "normal_cell" with white.
        LateSet(sender, Nothing, "normal_cell", New Object() {Color.White}, Nothing, Nothing)
    End Sub

    Private Sub ValidateNameBox(sender As Object, e As CancelEventArgs)
        ' A receipt number that is only whitespace counts as empty. Focus goes back to the box and
        ' the remaining checks are skipped.
        If CompareStrings(TrimText(GetControlText(ReceiptNumberTextBox)), "", False) = 0 Then
            ShowMessageBox("Không tìm thấy Mã phiếu nhập!", MsgBoxStyle.Information, Nothing)
            FocusControl(ReceiptNumberTextBox)
            Return
        End If

        ' CurrentAction is upper-cased before comparing with "SUA". The next branch compares
        ' ActionMode with "them" without upper-casing.
        Dim currentAction As String = ToUpperText(AppSettings.CurrentAction)
        If CompareStrings(currentAction, "SUA", False) = 0 Then
            If HasMatchingEntry() Then
                ShowMessageBox("Không tìm thấy số phiếu trùng! Vui lòng chọn chức năng thêm phiếu mới!", MsgBoxStyle.Information, Nothing)
                Return
            End If
        ElseIf CompareStrings(AppSettings.ActionMode, "them", False) <> 0 Then
            ' Runs only when the current action is not SUA and ActionMode is not "them". The check
            ' then goes through HasMatchingAlternate instead of HasMatchingEntry.
            If HasMatchingAlternate() Then
                ShowMessageBox("Không tìm thấy số phiếu trùng! Vui lòng chọn chức năng sửa để cập nhật dữ liệu!", MsgBoxStyle.Information, Nothing)
                Return
            End If
        End If

    End Sub

    Private Sub OpenResultsReport(sender As Object, e As EventArgs)
        ' The blank second argument is what sets this apart from OpenPreviewHelp's "phieutam"
        ' export.
        AppSettings.ExportGrid(ResultsGridView, "", Me)

    End Sub

    Private Sub OpenPreviewReport(sender As Object, e As EventArgs)
        AppSettings.ExportGrid(PreviewGridView, "", Me)

    End Sub

    Private Sub OpenPreviewHelp(sender As Object, e As EventArgs)
        AppSettings.ExportGrid(PreviewGridView, "phieutam", Me)

    End Sub

    Private Sub ConfirmAndStart(sender As Object, e As EventArgs)
        ' The edit right is checked only when the role index is not 0, so a role at index 0 skips
        ' this check. The open-period check below applies to everyone.
        If GetSelectedIndex(My.Forms.SessionInfo.CurrentRole) <> 0 And Not AppSettings.CanEdit("Return") Then
            ShowMessageBox("Bạn không được quyền sửa sổ sách", MsgBoxStyle.Information, Nothing)
            Return
        End If
        If Not AppSettings.IsPeriodOpen("Return") Then
            ShowMessageBox("Phiếu đã khóa sổ", MsgBoxStyle.Information, Nothing)
            Return
        End If

        ' With zero or several rows selected, the handler returns without any message.
        If GetSelectedRowCount(ResultsGridView) = 1 Then
            If IsEqualObject(GetFocusedCellValue(ResultsGridView, "id"), ParseNumber(GetControlText(DetailIdLabel)), False) Then
                ' EditAction is set before EntryForm is shown modally, so it is already in place
                ' when the form opens.
                AppSettings.EditAction = "sua"
                ShowFormDialog(My.Forms.EntryForm)
            Else
                ShowMessageBox("Không tìm thấy ID nào phù hợp!", MsgBoxStyle.Information, Nothing)
            End If
        End If
    End Sub

    Private Sub RefreshLookUps(sender As Object, e As CancelEventArgs)
        ' Only the two listed goods types copy a value into CustomerLookup and take it out of the
        ' tab order. Any other type leaves CustomerLookup unchanged.
        Select Case AppSettings.GoodsType
            Case "finished_goods"
                SetEditValue(CustomerLookup, GetObjectValue(GetEditValue(CategoryLookUp)))
                SetTabStop(CustomerLookup, False)
            Case "semi_finished_goods"
                SetEditValue(CustomerLookup, GetObjectValue(GetEditValue(GoodsLookUp)))
                SetTabStop(CustomerLookup, False)
        End Select

        ' Runs for every goods type and copies each lookup's "id" column of the selected row into
        ' the matching text control.
        SetControlText(ItemLookUp, ToStringValue(GetLookUpColumnValue(GoodsLookUp, "id")))
        SetControlText(BranchLookUp, ToStringValue(GetLookUpColumnValue(CategoryLookUp, "id")))
    End Sub

    Private Sub NavigateToHome(sender As Object, e As EventArgs)
        ' The navigation mode is set before HomeForm opens as a dialog.
        AppSettings.NavigationMode = "the"
        ShowFormDialog(My.Forms.HomeForm)

    End Sub

    Private Sub BrowseFile(sender As Object, e As EventArgs)
        SetDialogFilter(ImportFileDialog, "Excel (*.xlsx)|*.xlsx")
        ' Clears any previous file name so the dialog does not open prefilled. Filtering allows
        ' only .xlsx, and the chosen path is not read in this handler.
        SetDialogFileName(ImportFileDialog, "")
        ShowCommonDialog(ImportFileDialog)

    End Sub

End Class

' Records cash vouchers and prints reports for them in a Windows Forms screen. It saves a voucher
' by inserting into HOPDONG and then calling SaveSummary, and it deletes voucher rows from a grid.
' It also prints several reports for the focused main-grid row, exports the grid to Excel and
' opens an import-file dialog. Every database step first puts its SQL into the shared _commandText
' field and then passes it to _dataAccess. The numbers in _totalLabel and AmountLabel, read with
' Val, act as the current record key. Most methods that change data end with CancelEdit.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Friend NoteTextBox As System.Windows.Forms.TextBox
    Friend TypeComboBox As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' LookupEdit is filled by LoadLookupItems, and only while _editMode is 1.
    ''' </summary>
    Friend LookupEdit As DevExpress.XtraEditors.LookUpEdit
#Region "In out from"
    ''' <summary>
    ''' The checks run in order: category, then type, then amount. The first one that fails shows a
    ''' message, focuses its control and stops the save. Val gives 0 for blank or non-numeric text,
    ''' so "abc" fails the amount check just as "0" does.
    ''' </summary>
    Private Sub HandleSaveClick2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CategoryComboBox.SelectedIndex = -1 Then MsgBox("Vui lòng chọn loại hoạt động", MsgBoxStyle.Information) : CategoryComboBox.Focus() : Exit Sub
        If TypeComboBox.SelectedIndex = -1 Then MsgBox("Vui lòng chọn phân loại", MsgBoxStyle.Information) : TypeComboBox.Focus() : Exit Sub
        If Val(AmountTextBox.Text) = 0 Then MsgBox("Số tiền phải lớn hơn không", MsgBoxStyle.Information) : AmountTextBox.Focus() : Exit Sub
        Dim filter As String = ""
        ' Formats FromDate and ToDate with QueryDateFormat and joins them into one expression.
        ' That expression is spliced into the VALUES list below as the second column, between
        ' RecordId and BranchId.
        filter = "LOAI='" & Format(AppSettings.FromDate, AppSettings.QueryDateFormat) & "' AND PHIEU=" & Format(AppSettings.ToDate, AppSettings.QueryDateFormat) & ""
        Dim newId As Integer = 0

        _commandText = "insert into HOPDONG(MANHACUNGCAP,PHIEUXUAT,LOAIPHIEU)values(" & RecordId & "," & filter & "," & AppSettings.BranchId & ")"
        ' The scalar returned by the insert becomes newId, and SaveSummary receives it as the link
        ' to the new row.
        newId = CInt(_dataAccess.ExecuteScalar(_commandText))
        ' The total is found by parsing the label with Val and passing it to CInt, which rounds to
        ' even. For example, "12.5" gives 12 and "13.5" gives 14. The date is formatted with
        ' DateFormat, not with QueryDateFormat.
        SaveSummary(RecordId, CInt(CategoryComboBox.SelectedValue), CInt(TypeComboBox.SelectedValue), newId, CInt(Val(_totalLabel.Text)), Format(DatePicker.Value, AppSettings.DateFormat))
        MsgBox("Thêm phiếu thành công", MsgBoxStyle.Information)
        ' CurrentAction is set before BranchForm opens, so the value is already in place while the
        ' modal dialog runs. This method resumes only after the dialog closes.
        If CategoryComboBox.SelectedValue = AppSettings.TransferCategory AndAlso UCase(AppSettings.ReloadOption) = "" Then
            AppSettings.CurrentAction = "home8"
            My.Forms.BranchForm.ShowDialog()
        End If
        ' The amount and note are cleared before the print prompt, so the form is ready for the
        ' next entry whichever answer the user gives.
        AmountTextBox.Clear()
        NoteTextBox.Clear()

        If UCase(AppSettings.PrintOption) = "" Then
            ' On Yes, the total is passed again as text and focus returns to the amount box for
            ' another entry. On No, empty text is passed, CancelEdit runs and focus moves to the
            ' save button.
            If MsgBox("Bạn có muốn in phiếu không?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                SaveSummary(AppSettings.DefaultFilter, CInt(Val(_totalLabel.Text)), "" & Val(_totalLabel.Text))
                ShowSelectedRow()
                AmountTextBox.Focus()
            Else
                SaveSummary(AppSettings.DefaultFilter, CInt(Val(_totalLabel.Text)), "")
                CancelEdit()
                SaveButton.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only the Delete key does anything, and only after the user confirms. A focused row whose key
    ''' reads as 0 under Val is taken out of the grid alone, with no SQL. Any other key value is
    ''' deleted from HOPDONG by MAHD, and then CancelEdit runs.
    ''' </summary>
    Private Sub HandleGridKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode <> Keys.Delete Then Exit Sub
        If MsgBox("Bạn có muốn xóa phiếu chi tiết này không?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            If Val(LookupGridView.GetFocusedRowCellValue("")) = 0 Then LookupGridView.DeleteRow(LookupGridView.FocusedRowHandle) : Exit Sub
            _commandText = "DELETE FROM HOPDONG WHERE MAHD=" & Val(LookupGridView.GetFocusedRowCellValue(""))
            _dataAccess.ExecuteNonQuery(_commandText)
            CancelEdit()
        End If
    End Sub
    ''' <summary>
    ''' This handler and the next two share one pattern. Exactly one row must be selected, and its
    ''' focused cell must equal the number in _totalLabel, compared with late binding. When both
    ''' hold, the matching report prints with False as its last argument; when the cell differs, a
    ''' message is shown.
    ''' </summary>
    Private Sub ViewDetails(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MainGridView.SelectedRowsCount = 1 Then
            If MainGridView.GetFocusedRowCellValue("") = Val(_totalLabel.Text) Then
                PrintSummaryReport(CInt(Val(_totalLabel.Text)), AppSettings.SummaryReportName, False)
            Else : MsgBox("Thông tin sản phẩm không thuộc nhà cung cấp đã chọn", MsgBoxStyle.Information)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Works like ViewDetails but prints the detail report.
    ''' </summary>
    Private Sub OpenSummary(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MainGridView.SelectedRowsCount = 1 Then
            If MainGridView.GetFocusedRowCellValue("") = Val(_totalLabel.Text) Then
                PrintDetailReport(CInt(Val(_totalLabel.Text)), AppSettings.DetailReportName, False)
            Else : MsgBox("Ngày log không cùng ngày hiện tại", MsgBoxStyle.Information)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Works like ViewDetails but prints the list report.
    ''' </summary>
    Private Sub OpenReport(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MainGridView.SelectedRowsCount = 1 Then
            If MainGridView.GetFocusedRowCellValue("") = Val(_totalLabel.Text) Then
                PrintListReport(CInt(Val(_totalLabel.Text)), AppSettings.ListReportName, False)
            Else : MsgBox("Ngày log không cùng ngày hiện tại", MsgBoxStyle.Information)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Delegates all the work to RecalculateTotals.
    ''' </summary>
    Private Sub ReloadRecords(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RecalculateTotals()
    End Sub
    ''' <summary>
    ''' This handler receives CancelEventArgs but never cancels the event. It queries HOPDONG
    ''' left-joined to THU_CHI, filtered by the current user and BranchId. The first row's value
    ''' goes into both Text and EditValue. When no rows come back, the editor keeps its old value.
    ''' </summary>
    Private Sub LoadLookupItems(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If _editMode = 1 Then
            Dim ds As DataSet = New DataSet
            _commandText = "SELECT a.MAHD FROM HOPDONG A LEFT JOIN THU_CHI B ON A.MAHD=B.MAHD WHERE A.MAHD='" & AppSettings.CurrentUser & "' AND A.LOAIPHIEU='" & AppSettings.BranchId & "'"
            _dataAccess.FillDataSet(_commandText, ds)
            If ds.Tables(0).Rows.Count <> 0 Then
                LookupEdit.Text = CStr(ds.Tables(0).Rows(0)(""))
                LookupEdit.EditValue = ds.Tables(0).Rows(0)("")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Nothing is written unless the dialog returns OK. If it does, ExportToXls writes the main
    ''' grid view to the chosen path.
    ''' </summary>
    Private Sub ExportGrid(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dialog As SaveFileDialog = New SaveFileDialog
        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            MainGridView.ExportToXls(dialog.FileName & "")
        End If
    End Sub
    ''' <summary>
    ''' Exactly one row must be selected, and its focused cell must match the number in AmountLabel.
    ''' The query result must hold at least four rows, because rows 0 to 3 are read when the prompt
    ''' is built; fewer rows make Rows(n) throw. The user's answer picks one row's value or all
    ''' four, and each pick is printed through PrintReport with False as the last argument.
    ''' </summary>
    Private Sub TransferCredit(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MainGridView.SelectedRowsCount <> 1 Then Exit Sub
        If MainGridView.GetFocusedRowCellValue("") = Val(AmountLabel.Text) Then
            Dim ds As DataSet = New DataSet
            _commandText = ""
            _dataAccess.FillDataSet(_commandText, ds)
            ' The InputBox opens with 1 already filled in as its default answer.
            Dim choice As String = InputBox("" & ds.Tables(0).Rows(0)("") & "" & "" & ds.Tables(0).Rows(1)("") & "" & "" & ds.Tables(0).Rows(2)("") & "" & "" & ds.Tables(0).Rows(3)("") & "" & "", "", 1)
            Select Case choice
                Case ""
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.TransferReportName, CStr(ds.Tables(0).Rows(0)("")), False)
                Case ""
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.TransferReportName, CStr(ds.Tables(0).Rows(1)("")), False)
                Case ""
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.TransferReportName, CStr(ds.Tables(0).Rows(2)("")), False)
                Case ""
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.TransferReportName, CStr(ds.Tables(0).Rows(3)("")), False)
                Case ""
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.TransferReportName, CStr(ds.Tables(0).Rows(0)("")), False)
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.TransferReportName, CStr(ds.Tables(0).Rows(1)("")), False)
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.TransferReportName, CStr(ds.Tables(0).Rows(2)("")), False)
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.TransferReportName, CStr(ds.Tables(0).Rows(3)("")), False)
                Case Else
                    MsgBox("", MsgBoxStyle.Information)
            End Select
        Else : MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors TransferCredit line for line, except that every PrintReport call passes True as its
    ''' last argument. Changes to one method usually need the same change in the other.
    ''' </summary>
    Private Sub TransferDebit(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MainGridView.SelectedRowsCount <> 1 Then Exit Sub
        If MainGridView.GetFocusedRowCellValue("") = Val(AmountLabel.Text) Then
            Dim ds As DataSet = New DataSet
            _commandText = ""
            _dataAccess.FillDataSet(_commandText, ds)
            Dim choice As String = InputBox("" & ds.Tables(0).Rows(0)("") & "" & "" & ds.Tables(0).Rows(1)("") & "" & "" & ds.Tables(0).Rows(2)("") & "" & "" & ds.Tables(0).Rows(3)("") & "" & "", "", 1)
            Select Case choice
                Case ""
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.TransferReportName, CStr(ds.Tables(0).Rows(0)("")), True)
                Case ""
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.TransferReportName, CStr(ds.Tables(0).Rows(1)("")), True)
                Case ""
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.TransferReportName, CStr(ds.Tables(0).Rows(2)("")), True)
                Case ""
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.TransferReportName, CStr(ds.Tables(0).Rows(3)("")), True)
                Case ""
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.TransferReportName, CStr(ds.Tables(0).Rows(0)("")), True)
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.TransferReportName, CStr(ds.Tables(0).Rows(1)("")), True)
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.TransferReportName, CStr(ds.Tables(0).Rows(2)("")), True)
                    PrintReport(CInt(Val(AmountLabel.Text)), False, True, AppSettings.TransferReportName, CStr(ds.Tables(0).Rows(3)("")), True)
                Case Else
                    MsgBox("", MsgBoxStyle.Information)
            End Select
        Else : MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub
    ''' <summary>
    ''' After the user confirms, a scalar query keyed on _totalLabel must return 0, checked with a
    ''' late-bound comparison. Only then do two non-query commands run, the first keyed on
    ''' AmountLabel and the second on _totalLabel. After them, SaveSummary records 0 and CancelEdit
    ''' runs. Any other scalar result shows a message and cancels the edit without running the
    ''' commands.
    ''' </summary>
    Private Sub DeleteRecord(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            _commandText = "" & Val(_totalLabel.Text)
            If _dataAccess.ExecuteScalar(_commandText) = 0 Then
                _commandText = "" & Val(AmountLabel.Text)
                _dataAccess.ExecuteNonQuery(_commandText)
                _commandText = "" & Val(_totalLabel.Text)
                _dataAccess.ExecuteNonQuery(_commandText)
                SaveSummary(AppSettings.DefaultFilter, 0, "")
                CancelEdit()
            Else
                MsgBox("", MsgBoxStyle.Information)
                CancelEdit()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Layout work is handed to AppSettings.ConfigureGridLayout, with this form passed as the
    ''' owner.
    ''' </summary>
    Private Sub ConfigureGrid(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AppSettings.ConfigureGridLayout(MainGridView, "", Me)
    End Sub
    ''' <summary>
    ''' The filter and file name are reset before the dialog opens. The dialog result is not checked
    ''' here, and the selection stays in FileOpenDialog.FileName.
    ''' </summary>
    Private Sub ChooseImportFile(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FileOpenDialog.Filter = ""
        FileOpenDialog.FileName = ""
        FileOpenDialog.ShowDialog()
    End Sub
#End Region
End Class

Partial Class DataEntryForm5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Value -1 makes HandleFocusedColumnChanged and RecalculateRow skip all recalculation, and
    ''' only value 1 enables the check in HandleQuantityValidating.
    ''' </summary>
    Private _mode As Integer
    ''' <summary>
    ''' Holds the last non-empty text from the cell editor, which is used both in the lookup query
    ''' and as the value written back to the focused row.
    ''' </summary>
    Private _enteredValue As Object
    ''' <summary>
    ''' SaveDocument scans this template for tags but never changes it, and each call rebuilds
    ''' _messageText from a fresh copy.
    ''' </summary>
    Private _messageTemplate As String
    Private _messageText As String
    ''' <summary>
    ''' HandleQuantityValidating reads only row 0 of table 0 and checks both counts before indexing.
    ''' </summary>
    Private _dataSet As New DataSet
    Friend grdMain As DevExpress.XtraGrid.Views.Grid.GridView
    Friend grdMatter As DevExpress.XtraGrid.Views.Grid.GridView
    Friend CustNoCol As DevExpress.XtraGrid.Columns.GridColumn
    Friend cmbType As DevExpress.XtraEditors.LookUpEdit
    Friend cmbAccNo As DevExpress.XtraEditors.LookUpEdit
    Friend cmbCreatedBy As System.Windows.Forms.ComboBox
    Friend txtRemarks As System.Windows.Forms.TextBox
    Friend txtPerson As System.Windows.Forms.TextBox
    Friend txtRegNo As System.Windows.Forms.TextBox
    Friend txtCode As System.Windows.Forms.TextBox
    Friend txtCustomerName As System.Windows.Forms.TextBox
    Friend txtGrandTotal As System.Windows.Forms.TextBox

    ''' <summary>
    ''' TryCast gives Nothing for any sender that is not a TextEdit, and the exception that follows
    ''' is caught below and shown in a message box.
    ''' </summary>
    Private Sub HandleCellValidating(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Try
            Dim editor As DevExpress.XtraEditors.TextEdit = TryCast(sender, DevExpress.XtraEditors.TextEdit)
            If editor.Text <> "" Then
                _enteredValue = editor.Text
                ' The lookup runs only while the focused row's cell is still empty, so a cell that
                ' is already filled keeps its value.
                If grdMatter.GetFocusedRowCellValue("") = "" Then
                    ' Doubling single quotes stops an apostrophe in the typed text from ending the
                    ' SQL string literal, so O'Brien becomes O''Brien.
                    _currentCode = "" & CStr(_enteredValue).Replace("'", "''") & ""
                    Dim result As Object = _dataAccess.ExecuteScalar(_currentCode)
                    grdMatter.SetRowCellValue(grdMatter.FocusedRowHandle, "", _enteredValue)
                    grdMatter.SetRowCellValue(grdMatter.FocusedRowHandle, "", result)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub FocusKeyColumn(sender As Object, e As EventArgs)
        grdMatter.FocusedColumn = CustNoCol
    End Sub

    Private Sub HandleOpenClick(sender As Object, e As EventArgs)
        ' Val returns 0 for blank or non-numeric label text, so the second guard also blocks the
        ' preview in those cases.
        If Not AppSettings.CanView("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Val(AmountLabel.Text) = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' CurrentFormName is set before ShowDialog, which blocks until the preview form closes.
        AppSettings.CurrentFormName = ""
        My.Forms.PreviewForm.ShowDialog()
    End Sub

    Private Sub HandleFocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs)
        If _mode <> -1 Then
            ' This always works on grid row 0, not the focused row, and then rebuilds the total
            ' text from row 0's cell and _totalAmount.
            RecalculateRow(grdMatter.GetDataRow(0))
            txtGrandTotal.Text = Trim(CStr(grdMatter.GetRowCellValue(0, ""))) & "" & CStr(_totalAmount)
            RecalculateTotals()
        End If
    End Sub

    Private Sub HandleQuantityValidating(sender As Object, e As System.ComponentModel.CancelEventArgs)
        ' AndAlso short-circuits, so Rows(0) is read only when a table with at least one row
        ' exists.
        If _mode = 1 AndAlso _dataSet.Tables.Count > 0 AndAlso _dataSet.Tables(0).Rows.Count > 0 AndAlso Val(grdMatter.GetRowCellValue(0, "")) > 0 Then
            ' If the entered value is below the stored one, txtPerson gets the difference, so a
            ' stored 10 and an entered 4 give 6. If it is not below, it becomes 0 only when the
            ' stored value is positive and the user confirms. Otherwise txtPerson is left as it
            ' is.
            If Val(txtRegNo.Text) < Val(_dataSet.Tables(0).Rows(0)("")) Then
                txtPerson.Text = Format(Val(_dataSet.Tables(0).Rows(0)("")) - Val(txtRegNo.Text), "")
                RecalculateTotals()
            ElseIf Val(_dataSet.Tables(0).Rows(0)("")) > 0 AndAlso MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                txtPerson.Text = CStr(0)
                RecalculateTotals()
            End If
        End If
    End Sub

    Public Sub SaveDocument()
        ' Or does not short-circuit, so all three tests run. Sending goes ahead only when the text
        ' has exactly MobileNumberLength characters, is numeric and passes the Contains test.
        If Not Len(_auditLabel.Text.ToString()) = CDbl(AppSettings.MobileNumberLength) Or Not IsNumeric(_auditLabel.Text) Or _auditLabel.Text.ToString().Contains("") Then
            Exit Sub
        End If
        _messageText = _messageTemplate
        Dim pendingText As String = _messageTemplate
        ' Each pass cuts the first tag out of pendingText and replaces every copy of it in
        ' _messageText. It then removes that tag from pendingText so the loop moves on. Tags with
        ' no matching Case are still removed but are left unreplaced in the message.
        Do While pendingText.Contains("")
            Dim tag As String = pendingText.Substring(pendingText.IndexOf(""), pendingText.IndexOf("") - pendingText.IndexOf("") + 1)
            Select Case tag
                Case ""
                    _messageText = _messageText.Replace(tag, AppSettings.CompanyName)
                Case ""
                    _messageText = _messageText.Replace(tag, ProductLookUp.Text)
                Case ""
                    _messageText = _messageText.Replace(tag, txtRemarks.Text)
                Case ""
                    _messageText = _messageText.Replace(tag, txtRegNo.Text)
                Case ""
                    _messageText = _messageText.Replace(tag, txtCustomerName.Text)
                Case ""
                    _messageText = _messageText.Replace(tag, txtCode.Text)
                Case ""
                    _messageText = _messageText.Replace(tag, ItemLookUp.Text)
                Case ""
                    _messageText = _messageText.Replace(tag, CStr(cmbAccNo.EditValue))
                Case ""
                    _messageText = _messageText.Replace(tag, CStr(cmbType.EditValue))
                Case ""
                    _messageText = _messageText.Replace(tag, CStr(Val(_totalAmount)))
            End Select
            pendingText = pendingText.Replace(tag, String.Empty)
        Loop
        ' In one confirm mode the number and message are shown and sending waits for a Yes, while
        ' any other mode sends at once. CInt rounds the label's value.
        If AppSettings.SmsConfirmMode = "" Then
            MsgBox("" & _auditLabel.Text & "" & _messageText, MsgBoxStyle.OkOnly)
            If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                AppSettings.SendMessage(_auditLabel.Text, _messageText, CInt(Val(AmountLabel.Text)), "")
            End If
        Else
            AppSettings.SendMessage(_auditLabel.Text, _messageText, CInt(Val(AmountLabel.Text)), "")
        End If
    End Sub

    Private Sub HandleEnterKey(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        ' ChrW(13) is the Enter key, which gets turned into the keystroke sent by SendKeys.
        If e.KeyChar = ChrW(13) Then
            System.Windows.Forms.SendKeys.Send("")
        End If
    End Sub

    Private Sub HandleTypeChanged(sender As Object, e As EventArgs)
        If cmbCreatedBy.Text = "" Then
            ' The panel is enabled when the checkbox state equals the converted literal and
            ' disabled otherwise, but only when cmbCreatedBy matches.
            If _activeCheckBox.Checked = CBool("") Then
                _detailPanel.Enabled = True
            Else
                _detailPanel.Enabled = False
            End If
        End If
    End Sub

    Private Sub HandleDeleteClick2(sender As Object, e As EventArgs)
        If Not AppSettings.CanDelete("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Header and report are saved only when exactly one grdMain row is selected and the user
        ' confirms.
        If grdMain.SelectedRowsCount = 1 AndAlso MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            SaveDocumentHeader()
            SaveReportRecord(AppSettings.DefaultFilter, CStr(0))
        End If
    End Sub

    Private Sub RecalculateRow(sender As Object, e As System.ComponentModel.CancelEventArgs)
        If _mode = -1 Then
            Exit Sub
        End If
        Try
            ' Negative handles, such as the new-item or group rows, are skipped.
            If grdMatter.FocusedRowHandle >= 0 Then
                Dim editor As DevExpress.XtraEditors.TextEdit = TryCast(sender, DevExpress.XtraEditors.TextEdit)
                Dim row As DataRow = grdMatter.GetDataRow(grdMatter.FocusedRowHandle)
                ' The editor's value is multiplied by a row field and then formatted with
                ' NumberFormat.
                row("") = Format(Val(editor.EditValue) * Val(row("")), AppSettings.NumberFormat)
                row("") = Format(Val(row("")), AppSettings.NumberFormat)
                row("") = Format(Val(row("")), AppSettings.NumberFormat)
                ' AcceptChanges commits these edits as the row's original values, so the DataSet
                ' no longer treats them as pending.
                row.AcceptChanges()
                row.EndEdit()
                _totalAmount = 0
                ' The total is summed over every data row, and Val counts blank or non-numeric
                ' cells as 0.
                For i As Integer = 0 To grdMatter.DataRowCount - 1
                    _totalAmount += Val(grdMatter.GetRowCellValue(i, ""))
                Next
                ' This passes the row to the RecalculateRow overload that takes a DataRow, not
                ' back into this handler.
                RecalculateRow(row)
                txtGrandTotal.Text = Trim(CStr(grdMatter.GetRowCellValue(0, ""))) & "" & CStr(_totalAmount)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class

' Imports records from a file into this form, prints reports for a chosen summary row, undoes the
' current voucher, and handles focus highlighting and field validation. Import runs in a fixed
' order. First, every file row is checked against reference data read for the current unit, and
' any row with no match aborts the whole import before anything is written. Next, missing items of
' three kinds are inserted. Last, each file row is pushed through the form's own start, fill and
' save handlers. Every query is built in the shared _commandText buffer and run through
' _dataAccess, so each step overwrites the previous step's text.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Khai báo kiểu dữ liệu
    Private LockDetailEvents As Boolean

    ''' <summary>
    ''' Friend rather than Private, so other code in the same assembly can reach these editors,
    ''' which the import fills directly.
    ''' </summary>
    Friend _paymentTextBox As System.Windows.Forms.TextBox
    Friend _summaryGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend _typeLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend _primaryLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend _secondaryLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend _detailLookUp As DevExpress.XtraEditors.LookUpEdit

    ''' <summary>
    ''' Runs in three phases over the same loaded rows: abort-on-missing checks, insert-on-missing
    ''' checks, then one save per row. Any Exit Sub in the first phase leaves the form untouched,
    ''' and the Finally below still clears the lock. With an empty file every loop is skipped, and
    ''' the final message reports 0.
    ''' </summary>
    Private Sub ImportFile(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Detail events stay locked while rows are written into the form and grid. The lock is
        ' cleared when the import ends, however it ends.
        LockDetailEvents = True
        Try
        Dim dt As New DataSet
        dt.Clear()
        ' Loads the file's rows into dt. Every later loop reads dt.Tables(0), so the file must
        ' yield at least one table, even an empty one.
        _dataAccess.FillFromFile("qlk_dmThuChiTien", dt, "" & FileOpenDialog.FileName & "")

        Dim bh_tt As Boolean = False
        Dim dssdk As New DataSet
        _commandText = "" & AppSettings.CurrentUnitId & ""
        _dataAccess.FillDataSet(_commandText, dssdk)
        ' Each file row must match some row of the reference set, compared by a linear scan. The
        ' first unmatched row is named in a message and ends the import, so a file with one bad
        ' row imports nothing.
        For i As Integer = 0 To dt.Tables(0).Rows.Count - 1
            bh_tt = False
            For j As Integer = 0 To dssdk.Tables(0).Rows.Count - 1
                If dssdk.Tables(0).Rows(j)("") = dt.Tables(0).Rows(i)("") Then
                    bh_tt = True
                    Exit For
                End If
            Next
            If Not bh_tt Then
                MsgBox("" & dt.Tables(0).Rows(i)("") & "", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next

        ' A second independent check uses the same pattern against its own reference query, again
        ' stopping at the first unmatched row.
        Dim found2 As Boolean = False
        Dim lookupSet As New DataSet
        _commandText = "" & AppSettings.CurrentUnitId & ""
        _dataAccess.FillDataSet(_commandText, lookupSet)
        For i As Integer = 0 To dt.Tables(0).Rows.Count - 1
            found2 = False
            For j As Integer = 0 To lookupSet.Tables(0).Rows.Count - 1
                If lookupSet.Tables(0).Rows(j)("") = dt.Tables(0).Rows(i)("") Then
                    found2 = True
                    Exit For
                End If
            Next
            If Not found2 Then
                MsgBox("" & dt.Tables(0).Rows(i)("") & "", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next

        ' Fills lookupSet a second time. The four checks after this one read lookupSet without
        ' querying again, so they compare against whatever it holds after this fill.
        Dim found3 As Boolean = False
        _commandText = "" & AppSettings.CurrentUnitId & ""
        _dataAccess.FillDataSet(_commandText, lookupSet)
        For i As Integer = 0 To dt.Tables(0).Rows.Count - 1
            found3 = False
            For j As Integer = 0 To lookupSet.Tables(0).Rows.Count - 1
                If lookupSet.Tables(0).Rows(j)("") = dt.Tables(0).Rows(i)("") Then
                    found3 = True
                    Exit For
                End If
            Next
            If Not found3 Then
                MsgBox("" & dt.Tables(0).Rows(i)("") & "", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next

        ' Uses lookupSet as left by the previous fill.
        Dim found4 As Boolean = False
        For i As Integer = 0 To dt.Tables(0).Rows.Count - 1
            found4 = False
            For j As Integer = 0 To lookupSet.Tables(0).Rows.Count - 1
                If lookupSet.Tables(0).Rows(j)("") = dt.Tables(0).Rows(i)("") Then
                    found4 = True
                    Exit For
                End If
            Next
            If Not found4 Then
                MsgBox("" & dt.Tables(0).Rows(i)("") & "", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next

        Dim found5 As Boolean = False
        For i As Integer = 0 To dt.Tables(0).Rows.Count - 1
            found5 = False
            For j As Integer = 0 To lookupSet.Tables(0).Rows.Count - 1
                If lookupSet.Tables(0).Rows(j)("") = dt.Tables(0).Rows(i)("") Then
                    found5 = True
                    Exit For
                End If
            Next
            If Not found5 Then
                MsgBox("" & dt.Tables(0).Rows(i)("") & "", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next

        Dim found6 As Boolean = False
        For i As Integer = 0 To dt.Tables(0).Rows.Count - 1
            found6 = False
            For j As Integer = 0 To lookupSet.Tables(0).Rows.Count - 1
                If lookupSet.Tables(0).Rows(j)("") = dt.Tables(0).Rows(i)("") Then
                    found6 = True
                    Exit For
                End If
            Next
            If Not found6 Then
                MsgBox("" & dt.Tables(0).Rows(i)("") & "", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next

        Dim found7 As Boolean = False
        For i As Integer = 0 To dt.Tables(0).Rows.Count - 1
            found7 = False
            For j As Integer = 0 To lookupSet.Tables(0).Rows.Count - 1
                If lookupSet.Tables(0).Rows(j)("") = dt.Tables(0).Rows(i)("") Then
                    found7 = True
                    Exit For
                End If
            Next
            If Not found7 Then
                MsgBox("" & dt.Tables(0).Rows(i)("") & "", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next

        ' From here on, a missing value is inserted instead of rejected. That is only reached once
        ' every check above has passed.
        Dim found8 As Boolean = False
        Dim checkSet As New DataSet
        For i As Integer = 0 To dt.Tables(0).Rows.Count - 1
            found8 = False
            ' The query runs again for every file row, so each comparison reflects the database
            ' after any InsertMissingItem call made for earlier rows in this loop.
            _commandText = "" & AppSettings.CurrentUnitId & ""
            _dataAccess.FillDataSet(_commandText, checkSet)
            For j As Integer = 0 To checkSet.Tables(0).Rows.Count - 1
                If checkSet.Tables(0).Rows(j)("") = dt.Tables(0).Rows(i)("") Then
                    found8 = True
                    Exit For
                End If
            Next
            If Not found8 Then
                ' The value is trimmed before insertion, although the comparison above uses the
                ' untrimmed cell.
                InsertMissingItem("", Trim(CStr(dt.Tables(0).Rows(i)(""))))
            End If
        Next

        ' Same insert-on-missing pattern for a second kind of item, again re-querying per file
        ' row.
        Dim found9 As Boolean = False
        Dim extraSet As New DataSet
        For i As Integer = 0 To dt.Tables(0).Rows.Count - 1
            found9 = False
            _commandText = "" & AppSettings.CurrentUnitId & ""
            _dataAccess.FillDataSet(_commandText, extraSet)
            For j As Integer = 0 To extraSet.Tables(0).Rows.Count - 1
                If extraSet.Tables(0).Rows(j)("") = dt.Tables(0).Rows(i)("") Then
                    found9 = True
                    Exit For
                End If
            Next
            If Not found9 Then
                InsertMissingItem("", Trim(CStr(dt.Tables(0).Rows(i)(""))))
            End If
        Next

        ' A third insert-on-missing pass. It reuses extraSet but still re-runs its query on each
        ' iteration.
        Dim found10 As Boolean = False
        For i As Integer = 0 To dt.Tables(0).Rows.Count - 1
            found10 = False
            _commandText = "" & AppSettings.CurrentUnitId & ""
            _dataAccess.FillDataSet(_commandText, extraSet)
            For j As Integer = 0 To extraSet.Tables(0).Rows.Count - 1
                If extraSet.Tables(0).Rows(j)("") = dt.Tables(0).Rows(i)("") Then
                    found10 = True
                    Exit For
                End If
            Next
            If Not found10 Then
                InsertMissingItem("", Trim(CStr(dt.Tables(0).Rows(i)(""))))
            End If
        Next

        ' Counts rows passed to the save handler. The save's outcome is not checked here, so the
        ' count is of attempts.
        Dim importedCount As Integer = 0
        For i As Integer = 0 To dt.Tables(0).Rows.Count - 1
            ' Resets the amount label, then calls the start handler so each file row begins as a
            ' fresh record before any control is filled.
            AmountLabel.Text = 0
            HandleStartClick(sender, e)
            ' DBNull cells become an empty string here. Other cells below map DBNull to 0, 1 or
            ' DBNull.Value, matching what each target expects.
            _paymentTextBox.Text = IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)(""))
            _endDatePicker.Text = IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)(""))
            _codeTextBox.Text = IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)(""))
            _startDatePicker.Text = IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)(""))
            _primaryLookUp.Text = IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)(""))
            ' Each lookup gets its display text first, then its key from a query on the trimmed
            ' text. Single quotes are doubled so the text stays inside a quoted SQL literal, e.g.
            ' O'Hara becomes O''Hara.
            _primaryLookUp.EditValue = _dataAccess.ExecuteScalar("" & Trim(_primaryLookUp.Text).Replace("'", "''") & "")
            ' The rate key is derived from the primary lookup's text and copied to the secondary
            ' lookup. Its display text is then read back from the numeric key; Val turns a
            ' non-numeric key into 0.
            RateLookUp.EditValue = _dataAccess.ExecuteScalar("" & Trim(_primaryLookUp.Text).Replace("'", "''") & "")
            _secondaryLookUp.EditValue = RateLookUp.EditValue
            RateLookUp.Text = _dataAccess.ExecuteScalar("" & Val(RateLookUp.EditValue))
            _groupLookUp.Text = IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)(""))
            _groupLookUp.EditValue = _dataAccess.ExecuteScalar("" & Trim(_groupLookUp.Text).Replace("'", "''") & "")
            _detailLookUp.Text = IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)(""))
            _detailLookUp.EditValue = _dataAccess.ExecuteScalar("" & Trim(_detailLookUp.Text).Replace("'", "''") & "")
            _categoryLookUp.Text = IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)(""))
            _categoryLookUp.EditValue = _dataAccess.ExecuteScalar("" & Trim(_categoryLookUp.Text).Replace("'", "''") & "")
            DateFromLookUp.Text = IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)(""))
            DateToLookUp.Text = IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)(""))
            _typeLookUp.Text = IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)(""))
            _typeLookUp.EditValue = _dataAccess.ExecuteScalar("" & Trim(_typeLookUp.Text).Replace("'", "''") & "")
            ' Every cell write targets grid row 0, so each file row fills the single first detail
            ' line of the record being built.
            _itemGridView.SetRowCellValue(0, "", 0)
            _itemGridView.SetRowCellValue(0, "", 0)
            _itemGridView.SetRowCellValue(0, "", IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)("")))
            ' A null here defaults to 1, not 0 or empty, unlike its neighbours.
            _itemGridView.SetRowCellValue(0, "", IIf(IsDBNull(dt.Tables(0).Rows(i)("")), 1, dt.Tables(0).Rows(i)("")))
            _itemGridView.SetRowCellValue(0, "", IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)("")))
            _itemGridView.SetRowCellValue(0, "", IIf(IsDBNull(dt.Tables(0).Rows(i)("")), 0, dt.Tables(0).Rows(i)("")))
            _itemGridView.SetRowCellValue(0, "", IIf(IsDBNull(dt.Tables(0).Rows(i)("")), 0, dt.Tables(0).Rows(i)("")))
            _itemGridView.SetRowCellValue(0, "", IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)("")))
            _itemGridView.SetRowCellValue(0, "", IIf(IsDBNull(dt.Tables(0).Rows(i)("")), 0, dt.Tables(0).Rows(i)("")))
            ' Unlike most cells here, this value is copied as-is, with no DBNull substitution.
            _itemGridView.SetRowCellValue(0, "", dt.Tables(0).Rows(i)(""))
            _itemGridView.SetRowCellValue(0, "", IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)("")))
            _itemGridView.SetRowCellValue(0, "", dt.Tables(0).Rows(i)(""))
            _itemGridView.SetRowCellValue(0, "", IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)("")))
            _itemGridView.SetRowCellValue(0, "", IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)("")))
            _itemGridView.SetRowCellValue(0, "", IIf(IsDBNull(dt.Tables(0).Rows(i)("")), DBNull.Value, dt.Tables(0).Rows(i)("")))
            _itemGridView.SetRowCellValue(0, "", IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)("")))
            _itemGridView.SetRowCellValue(0, "", IIf(IsDBNull(dt.Tables(0).Rows(i)("")), DBNull.Value, dt.Tables(0).Rows(i)("")))
            _itemGridView.SetRowCellValue(0, "", IIf(IsDBNull(dt.Tables(0).Rows(i)("")), DBNull.Value, dt.Tables(0).Rows(i)("")))
            _itemGridView.SetRowCellValue(0, "", IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)("")))
            _itemGridView.SetRowCellValue(0, "", 0)
            _itemGridView.SetRowCellValue(0, "", 0)
            _itemGridView.SetRowCellValue(0, "", IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)("")))
            _itemGridView.SetRowCellValue(0, "", IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)("")))
            _itemGridView.SetRowCellValue(0, "", "")
            _itemGridView.SetRowCellValue(0, "", "")
            _itemGridView.SetRowCellValue(0, "", "")
            _itemGridView.SetRowCellValue(0, "", 0)
            _itemGridView.SetRowCellValue(0, "", 0)
            ' Runs the cell-changed handler once by hand after all cells are set. It passes
            ' Nothing for both arguments, so that handler must not depend on sender or e.
            GridCellValueChanged(Nothing, Nothing)
            BaseBox.Text = IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)(""))
            ExtraBox.Text = IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)(""))
            BalanceTextBox.Text = IIf(IsDBNull(dt.Tables(0).Rows(i)("")), "", dt.Tables(0).Rows(i)(""))
            ' Totals are recalculated after the grid and the three amount boxes are filled, and
            ' before saving, so the save sees figures consistent with this row.
            RecalculateTotals()
            HandleSaveClick(sender, e)
            importedCount += 1
        Next
        ' Cleared before the message and the summary refresh so SaveSummary runs unlocked. The
        ' Finally clears it again on every exit path.
        LockDetailEvents = False
        MsgBox("" & importedCount, MsgBoxStyle.Information)
        SaveSummary(AppSettings.DefaultFilter, 0, "")
        Finally
            LockDetailEvents = False
        End Try
    End Sub

    ''' <summary>
    ''' Acts only when exactly one summary row is selected and its focused value equals the current
    ''' record number held in AmountLabel. Otherwise nothing prints and a message is shown.
    ''' </summary>
    Private Sub ApplySelectedRow(ByVal sender As Object, ByVal e As EventArgs)
        If _summaryGridView.SelectedRowsCount <> 1 Then
            Exit Sub
        End If
        If _summaryGridView.GetFocusedRowCellValue("") = Val(AmountLabel.Text) Then
            Dim ds As New DataSet
            _commandText = ""
            _dataAccess.FillDataSet(_commandText, ds)
            ' The report list must hold at least four rows, because rows 0 to 3 are read both for
            ' the prompt and for printing. The prompt defaults to 1.
            Dim choice As String = InputBox("" & ds.Tables(0).Rows(0)("") & "" & "" & ds.Tables(0).Rows(1)("") & "" & "" & ds.Tables(0).Rows(2)("") & "" & "" & ds.Tables(0).Rows(3)("") & "" & "", "", 1)
            Select Case choice
                Case ""
                    ' The record number goes through Val and then CInt, so a label reading 12.7
                    ' prints record 13. A non-numeric label gives 0.
                    PrintReport(CInt(Val(AmountLabel.Text)), True, True, AppSettings.ReportFilter, ds.Tables(0).Rows(0)(""), False)
                Case ""
                    PrintReport(CInt(Val(AmountLabel.Text)), True, True, AppSettings.ReportFilter, ds.Tables(0).Rows(1)(""), False)
                Case ""
                    PrintReport(CInt(Val(AmountLabel.Text)), True, True, AppSettings.ReportFilter, ds.Tables(0).Rows(2)(""), False)
                Case ""
                    PrintReport(CInt(Val(AmountLabel.Text)), True, True, AppSettings.ReportFilter, ds.Tables(0).Rows(3)(""), False)
                ' This option prints all four reports in row order.
                Case ""
                    PrintReport(CInt(Val(AmountLabel.Text)), True, True, AppSettings.ReportFilter, ds.Tables(0).Rows(0)(""), False)
                    PrintReport(CInt(Val(AmountLabel.Text)), True, True, AppSettings.ReportFilter, ds.Tables(0).Rows(1)(""), False)
                    PrintReport(CInt(Val(AmountLabel.Text)), True, True, AppSettings.ReportFilter, ds.Tables(0).Rows(2)(""), False)
                    PrintReport(CInt(Val(AmountLabel.Text)), True, True, AppSettings.ReportFilter, ds.Tables(0).Rows(3)(""), False)
                Case Else
                    MsgBox("", MsgBoxStyle.Information)
            End Select
        Else
            MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub DeleteCurrentRecord(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' All three conditions must hold, tested left to right with short-circuiting. The
        ' confirmation box appears only after Z is pressed and the balance is positive. A
        ' non-numeric balance reads as 0 through Val and never triggers.
        If e.KeyCode = Keys.Z AndAlso Val(BalanceBox.Text) > 0 AndAlso MsgBox("Ban co muon undo phieu nay khong?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            _commandText = "" & Val(_totalLabel.Text)
            _dataAccess.ExecuteNonQuery(_commandText)
            ' After the command runs, the form's edit state is cancelled and the summary is
            ' reloaded so the removed voucher disappears from it.
            CancelEdit()
            SaveSummary(AppSettings.DefaultFilter, 0, "")
        End If
    End Sub

    Private Sub HighlightOnEnter(ByVal sender As Object, ByVal e As EventArgs)
        ' CallByName sets the property late-bound, so this handler works for any sender that
        ' exposes that property. It pairs with ClearHighlightOnLeave, which restores white.
        CallByName(sender, "", CallType.Set, Color.Aquamarine)
    End Sub

    Private Sub ClearHighlightOnLeave(ByVal sender As Object, ByVal e As EventArgs)
        CallByName(sender, "", CallType.Set, Color.White)
    End Sub

    Private Sub ValidateNameField(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' The handler does not set e.Cancel. It returns the user to the payment box by calling
        ' Focus after the message.
        If IsFirstPassComplete() Then
            MsgBox("Tiền thanh toán là kiểu số, vui lòng nhập lại !", MsgBoxStyle.Critical)
            _paymentTextBox.Focus()
        End If
    End Sub

    Private Sub ValidateCodeField(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' A blank or whitespace-only code is rejected with a message and refocused. Otherwise the
        ' check used depends on the server type, which is compared uppercased, so its case does
        ' not matter.
        If Trim(_codeTextBox.Text) <> "" Then
            If UCase(AppSettings.ServerType) = "" Then
                If IsValueMatching() Then
                    MsgBox("Ngày nhập không đúng định dạng ngày" & vbCr & "Vui lòng nhập lại", MsgBoxStyle.Information)
                    Exit Sub
                End If
            ElseIf HasPendingChanges() Then
                MsgBox("Ngày nhập không đúng định dạng ngày" & vbCr & "Vui lòng nhập lại", MsgBoxStyle.Information)
                Exit Sub
            End If
        Else
            MsgBox("Bạn chưa nhập ngày" & vbCr & "Vui lòng nhập lại", MsgBoxStyle.Information)
            _codeTextBox.Focus()
        End If
    End Sub
End Class

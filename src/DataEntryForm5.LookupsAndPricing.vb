' Event handlers for a data-entry form that edits a CUSTOMER record with a grid of detail rows.
' They look up sites, units, clients, categories, groups and products in the database and fill
' prices, costs and totals. Pressing Enter on a value with no match stores the typed text in
' _pendingSiteCode, _pendingUnitCode or _pendingClientCode and clicks a button. The Commit*Batch
' handlers read those fields, open the matching entry form, rebind the lookup and select the
' highest id. The _modeLabel text ("View", "Edit", "Add", "New") and _formState (1 enables
' lookups, -1 turns off recalculation and order counts) decide what most handlers do. Grid edits
' set _isLoaded through MarkDataDirty, and RecalculateRowTotals clears it again.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraGrid.Editors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout

Partial Public Class DataEntryForm5
    Inherits Form

    ''' <summary>
    ''' When Z is pressed, a positive id is in _recordIdTextBox and the user answers Yes, deletes
    ''' the CUSTOMER row whose CUSTOMER_IDX is the numeric value of AmountLabel. It then resets the
    ''' form and calls SaveReportRecord with the default filter and 0. Val turns empty or
    ''' non-numeric text into 0, so an empty id box skips the whole branch.
    ''' </summary>
    Private Sub HandleUndoKey(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Z Then
            If Val(_recordIdTextBox.Text) > 0 Then
                If MsgBox("Are you sure want to this delete data?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    _currentCode = "delete from CUSTOMER where CUSTOMER_IDX = " & Val(AmountLabel.Text)
                    _database.ExecuteNonQuery(_currentCode)
                    ResetAndHide()
                    SaveReportRecord(AppSettings.DefaultFilter, 0)
                End If
            End If
        End If
    End Sub

    Private Sub HighlightAquamarineEnter(sender As Object, e As EventArgs)
        ' sender is typed as Object, so BackColor is resolved by late binding at run time, and a
        ' sender without that property throws.
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub ResetBackgroundWhite(sender As Object, e As EventArgs)
        ' Pairs with HighlightAquamarineEnter and always sets white, not the colour the control
        ' had before.
        sender.BackColor = Color.White
    End Sub

    Private Sub ValidateOnClosing(sender As Object, e As CancelEventArgs)
        ' Only a record whose AmountLabel value is 0 is checked. An empty or duplicate document
        ' number shows a message, but e.Cancel is left untouched, so focus can still move on.
        If Val(AmountLabel.Text) <> 0 Then Return
        If Trim(_documentNumberTextBox.Text) <> "" Then
            If IsDuplicateRecord() Then
                MsgBox("This document number exist.", MsgBoxStyle.Information)
            End If
        Else
            MsgBox("DOCUMENT NUMBER cannot be empty", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub OpenFirstSelectionPopup(sender As Object, e As EventArgs)
        ' Applies the shared grid setup to _selectionView, passing "NAME" and this form.
        AppSettings.ConfigureGridView(_selectionView, "NAME", Me)
    End Sub

    Private Sub OpenSecondSelectionPopup(sender As Object, e As EventArgs)
        ' Same setup as OpenFirstSelectionPopup, applied to _detailView.
        AppSettings.ConfigureGridView(_detailView, "NAME", Me)
    End Sub

    Private Sub SaveCurrentSelection(sender As Object, e As CancelEventArgs)
        ' In Edit mode, the site value is copied into ItemLookUp only when _formState is 1. In
        ' every other mode ItemLookUp is cleared to 0. The site's name column goes to
        ' _auditNoteLabel in every mode.
        If _modeLabel.Text = "Edit" Then
            If _formState = 1 Then
                ItemLookUp.EditValue = _siteLookUp.EditValue
            End If
        Else
            ItemLookUp.EditValue = 0
        End If
        _auditNoteLabel.Text = CStr(_siteLookUp.GetColumnValue("name"))
    End Sub

    Private Sub LoadDetailRows(sender As Object, e As CancelEventArgs)
        ' With _formState 1, copies the unit name into the group editor. In Add mode it also
        ' reloads _lookupData with the CUSTOMER row for the selected site and pushes that row's
        ' fields into detail row 0 and into the region, length, remaining, volume and weight
        ' boxes.
        If _formState = 1 Then
            _groupLookUp.Text = CStr(_unitLookUp.GetColumnValue("NAME"))
            ' Clear removes the rows of every table in _lookupData before the new query fills it.
            ' UpdateRemainingQuantity later reads STOCK from the first row of this same DataSet.
            _lookupData.Clear()
            If _modeLabel.Text = "Add" Then
                _currentCode = "SELECT * FROM CUSTOMER WHERE CUSTOMER_IDX = " & Val(_siteLookUp.EditValue)
                _database.FillDataSet(_currentCode, _lookupData)
                ' When no CUSTOMER row matches, detail row 0 and the text boxes keep their old
                ' values.
                If _lookupData.Tables(0).Rows.Count > 0 Then
                    _detailView.SetRowCellValue(0, "CODE_B", _lookupData.Tables(0).Rows(0)("CODE_B"))
                    _detailView.SetRowCellValue(0, "CODE_C", _lookupData.Tables(0).Rows(0)("CODE_C"))
                    _detailView.SetRowCellValue(0, "value_C", _lookupData.Tables(0).Rows(0)("value_C"))
                    _detailView.SetRowCellValue(0, "value_A", _lookupData.Tables(0).Rows(0)("value_A"))
                    _detailView.SetRowCellValue(0, "value_B", _lookupData.Tables(0).Rows(0)("value_B"))
                    _detailView.SetRowCellValue(0, "name", _lookupData.Tables(0).Rows(0)("name"))
                    _detailView.SetRowCellValue(0, "value_D", _lookupData.Tables(0).Rows(0)("value_D"))
                    _detailView.SetRowCellValue(0, "value_E", _lookupData.Tables(0).Rows(0)("value_E"))
                    ' RecalculateRow runs only after all eight cells are set, so it works on the
                    ' fetched values. RecalculateTotals runs last, after the text boxes are
                    ' filled.
                    RecalculateRow(_detailView.GetDataRow(0))
                    ' CStr throws on a DBNull column, so REGION through WEIGHT must be non-null
                    ' for this block to finish.
                    _regionTextBox.Text = CStr(_lookupData.Tables(0).Rows(0)("REGION"))
                    _lengthTextBox.Text = CStr(_lookupData.Tables(0).Rows(0)("LENGTH"))
                    _remainingTextBox.Text = CStr(_lookupData.Tables(0).Rows(0)("REMAINING"))
                    _volumeTextBox.Text = CStr(_lookupData.Tables(0).Rows(0)("VOLUME"))
                    _weightTextBox.Text = CStr(_lookupData.Tables(0).Rows(0)("WEIGHT"))
                    RecalculateTotals()
                End If
            End If
        End If
        ' Runs in every state and mode, after any lookup above.
        _auditUserLabel.Text = CStr(_unitLookUp.GetColumnValue("USER_NAME"))
    End Sub

    Private Sub ShowHelpTopic(sender As Object, e As EventArgs)
        ' The topic is set before the modal help form opens; ShowDialog blocks until that form
        ' closes.
        AppSettings.HelpTopic = "DataEntry"
        My.Forms.HelpViewerForm.ShowDialog()
    End Sub

    Private Sub RefreshEditorOnF5(sender As Object, e As KeyEventArgs)
        ' F5 rebinds the pressed editor from its table and opens its popup. Select Case True runs
        ' the first Case whose test is true, so the editor is chosen by reference; other senders
        ' are ignored.
        If e.KeyCode = Keys.F5 Then
            Select Case True
                Case sender Is _categoryLookUp
                    BindCategoryLookUp(_categoryLookUp, "SELECT CODE, NAME FROM CATEGORY", "Category")
                    _categoryLookUp.ShowPopup()
                Case sender Is _groupLookUp
                    BindCategoryLookUp(_groupLookUp, "SELECT CODE, NAME FROM GROUPS", "Group")
                    _groupLookUp.ShowPopup()
            End Select
        End If
    End Sub

    Private Sub ConfirmEntryOnEnter(sender As Object, e As KeyEventArgs)
        ' On Enter, if the site value is not a positive id but text was typed, the user is asked
        ' whether to use that text as a manual number. Yes stores it in _pendingSiteCode and
        ' clicks _siteConfirmButton; No shows a prompt and refocuses the lookup. With a positive
        ' id, New mode checks CODE_B and other modes check NAME in CUSTOMER, and only a count of
        ' zero offers the same pending step. F5 rebinds the site list for the current company and
        ' opens it.
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(_siteLookUp.EditValue) <= 0 Then
                    If _siteLookUp.Text <> "" Then
                        If MessageBox.Show("Do you want to use manual document number '" & TryCast(sender, TextEdit).Text & "' ?", "Site", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                            _pendingSiteCode = TryCast(sender, TextEdit).Text
                            _siteConfirmButton.PerformClick()
                        Else
                            MsgBox("Please entry document number", MsgBoxStyle.Information)
                            _siteLookUp.Focus()
                        End If
                    End If
                ElseIf _modeLabel.Text = "New" Then
                    ' Replace doubles each single quote so the typed text stays inside the quoted
                    ' SQL literal, e.g. ab'c becomes ab''c.
                    If _database.ExecuteScalar("SELECT COUNT(*) FROM CUSTOMER WHERE CODE_B = '" & Replace(_siteLookUp.Text, "'", "''") & "'") <= 0 Then
                        If MessageBox.Show("Do you want to use manual document number '" & TryCast(sender, TextEdit).Text & "' ?", "Site List", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                            _pendingSiteCode = TryCast(sender, TextEdit).Text
                            _siteConfirmButton.PerformClick()
                        End If
                    End If
                Else
                    If _database.ExecuteScalar("SELECT COUNT(*) FROM CUSTOMER WHERE NAME = '" & Replace(_siteLookUp.Text, "'", "''") & "'") <= 0 Then
                        If MessageBox.Show("Do you want to add '" & TryCast(sender, TextEdit).Text & "' as a new entry?", "Site", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                            _pendingSiteCode = TryCast(sender, TextEdit).Text
                            _siteConfirmButton.PerformClick()
                        End If
                    End If
                End If
            Case Keys.F5
                BindSiteLookUp(_siteLookUp, "SELECT CODE, NAME FROM SITE WHERE COMPANY_ID = " & AppSettings.CompanyId & " ORDER BY NAME", "Sites")
                _siteLookUp.ShowPopup()
        End Select
    End Sub

    Private Sub ConfirmSecondEntryOnEnter(sender As Object, e As KeyEventArgs)
        ' Same flow as ConfirmEntryOnEnter for the unit editor. A non-positive value with text
        ' offers a manual code, and a positive value is checked against UNIT.CODE. Accepted text
        ' goes to _pendingUnitCode before _unitConfirmButton is clicked.
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(_unitLookUp.EditValue) <= 0 Then
                    If _unitLookUp.Text <> "" Then
                        If MessageBox.Show("Do you want to use manual unit code '" & TryCast(sender, TextEdit).Text & "' as a new entry?", "Unit", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                            _pendingUnitCode = TryCast(sender, TextEdit).Text
                            _unitConfirmButton.PerformClick()
                        Else
                            MsgBox("Please entry unit code", MsgBoxStyle.Information)
                            _unitLookUp.Focus()
                        End If
                    End If
                Else
                    If _database.ExecuteScalar("SELECT COUNT(*) FROM UNIT WHERE CODE = '" & Replace(_unitLookUp.Text, "'", "''") & "'") <= 0 Then
                        If MessageBox.Show("Do you want to use unit code '" & TryCast(sender, TextEdit).Text & "' ?", "Unit List", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                            _pendingUnitCode = TryCast(sender, TextEdit).Text
                            _unitConfirmButton.PerformClick()
                        End If
                    End If
                End If
            Case Keys.F5
                BindUnitLookUp(_unitLookUp, "SELECT CODE, NAME FROM UNIT WHERE COMPANY_ID = " & AppSettings.CompanyId & " ORDER BY NAME", "Units")
                _unitLookUp.ShowPopup()
        End Select
    End Sub

    Private Sub ConfirmThirdEntryOnEnter(sender As Object, e As KeyEventArgs)
        ' Client version of the same flow. Accepted text goes to _pendingClientCode and the click
        ' goes to _cancelButton. A positive value is checked against CUSTOMER.CODE_B.
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(ItemLookUp.EditValue) <= 0 Then
                    If ItemLookUp.Text <> "" Then
                        If MessageBox.Show("Do you want to use manual client code '" & TryCast(sender, TextEdit).Text & "' ?", "Client", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                            _pendingClientCode = TryCast(sender, TextEdit).Text
                            _cancelButton.PerformClick()
                        Else
                            MsgBox("Please entry client code", MsgBoxStyle.Information)
                            ItemLookUp.Focus()
                        End If
                    End If
                Else
                    If _database.ExecuteScalar("SELECT COUNT(*) FROM CUSTOMER WHERE CODE_B = '" & Replace(ItemLookUp.Text, "'", "''") & "'") <= 0 Then
                        If MessageBox.Show("Do you want to add client '" & TryCast(sender, TextEdit).Text & "' as a new entry?", "Client List", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                            _pendingClientCode = TryCast(sender, TextEdit).Text
                            _cancelButton.PerformClick()
                        End If
                    End If
                End If
            Case Keys.F5
                ' The client list is ordered by CODE, while the site and unit lists are ordered by
                ' NAME.
                BindClientLookUp(ItemLookUp, "SELECT CODE, NAME FROM CLIENT WHERE COMPANY_ID = " & AppSettings.CompanyId & " ORDER BY CODE", "Clients")
                ItemLookUp.ShowPopup()
        End Select
    End Sub

    Private Sub SyncRecordsOnValidate(sender As Object, e As CancelEventArgs)
        ' Fills the pricing cells of the focused detail row, each part switched on by an
        ' AppSettings value equal to YES in any letter case. Auto price needs a positive item id,
        ' a group and _formState 1. It writes PRICE from PRICE_LIST and, only while TotalBox reads
        ' 0, TOTAL from GROUPS. Auto cost skips those checks and looks up COST by item, category
        ' and group.
        If UCase(AppSettings.AutoPriceSetting) = "YES" Then
            ' And does not short-circuit, so all three tests are always evaluated; none of them
            ' has side effects.
            If Val(ItemLookUp.EditValue) > 0 And Trim(_groupLookUp.Text) <> "" And _formState = 1 Then
                _currentCode = "SELECT PRICE FROM PRICE_LIST WHERE ITEM_ID = " & Val(ItemLookUp.EditValue) & " AND GROUP_CODE = '" & Replace(Trim(_groupLookUp.Text), "'", "''") & "'"
                _detailView.SetFocusedRowCellValue("PRICE", _database.ExecuteScalar(_currentCode))
                If Val(TotalBox.Text) = 0 Then
                    _currentCode = "SELECT TOTAL FROM GROUPS WHERE CODE = '" & Replace(Trim(_groupLookUp.Text), "'", "''") & "'"
                    _detailView.SetFocusedRowCellValue("TOTAL", _database.ExecuteScalar(_currentCode))
                End If
            End If
        End If
        If UCase(AppSettings.AutoCostSetting) = "YES" Then
            _currentCode = "SELECT COST FROM COST_LIST WHERE ITEM_ID = " & Val(ItemLookUp.EditValue) & " AND CATEGORY_CODE = '" & Replace(Trim(CStr(_categoryLookUp.EditValue)), "'", "''") & "' AND GROUP_CODE = '" & Replace(Trim(_groupLookUp.Text), "'", "''") & "'"
            ' Val turns non-numeric cost text into 0 before it is stored, while PRICE and TOTAL
            ' above are written as ExecuteScalar returns them.
            _detailView.SetFocusedRowCellValue("COST", Val(_database.ExecuteScalar(_currentCode)))
        End If
    End Sub

    Private Sub InitializeOnShown(sender As Object, e As EventArgs)
        ' Late-bound on sender, which must be a view exposing Enabled, FocusedRowHandle and
        ' DataController. When rows exist and the handle is -1, focus moves to row 0.
        sender.Enabled = True
        If sender.FocusedRowHandle = -1 And sender.DataController.RowCount > 0 Then
            sender.FocusedRowHandle = 0
        End If
    End Sub

    Private Function FindNestedTextEdit(popupForm As PopupBaseForm) As TextEdit
        ' Looks through the popup form's controls for a SearchEditLookUpPopup, then through that
        ' popup's children for a LayoutControl, and returns what GetLayoutControlByName gives for
        ' teFind, cast to TextEdit. The search stops at the first layout found. The result is
        ' Nothing when no such popup or layout exists, or when the found control is not a
        ' TextEdit.
        For Each item As Object In popupForm.Controls
            Dim popup As SearchEditLookUpPopup = TryCast(item, SearchEditLookUpPopup)
            If popup IsNot Nothing Then
                For Each child As Object In popup.Controls
                    Dim layout As LayoutControl = TryCast(child, LayoutControl)
                    If layout IsNot Nothing Then
                        Return TryCast(GetLayoutControlByName(layout, "teFind"), TextEdit)
                    End If
                Next
            End If
        Next
        Return Nothing
    End Function

    Private Sub RecalculateRowTotals(sender As Object, e As CellValueChangedEventArgs)
        ' Works only while _isLoaded is True and _formState is not -1. _isLoaded is cleared after
        ' the work or after a swallowed exception, but these early returns and the no-focused-row
        ' return leave it as it was.
        If _formState = -1 OrElse Not _isLoaded Then Return
        Try
            If _detailView.FocusedRowHandle < 0 Then Return
            Dim row As DataRow = _detailView.GetDataRow(_detailView.FocusedRowHandle)
            ' A QTY change sets AMOUNT to QTY times PRICE (QTY 3 and PRICE 12.5 give 37.5,
            ' formatted with AppSettings.NumberFormat), sets SUBTOTAL from value_B, and sets NET
            ' from AMOUNT. A DISCOUNT change writes DISC_VALUE from DISC_RATE and NET from
            ' DISCOUNT. Other columns change nothing here.
            Select Case e.Column.FieldName
                Case "QTY"
                    row("AMOUNT") = Format(Val(row("QTY")) * Val(row("PRICE")), AppSettings.NumberFormat)
                    row("SUBTOTAL") = Format(Val(row("value_B")), AppSettings.NumberFormat)
                    row("NET") = Format(Val(row("AMOUNT")), AppSettings.NumberFormat)
                Case "DISCOUNT"
                    row("DISC_VALUE") = Format(Val(row("DISC_RATE")), AppSettings.NumberFormat)
                    row("NET") = Format(Val(row("DISCOUNT")), AppSettings.NumberFormat)
            End Select
            ' AcceptChanges marks the row Unchanged, so these computed values no longer count as
            ' pending edits in the row state.
            row.AcceptChanges()
            row.EndEdit()
            ' _totalAmount is rebuilt from zero on each pass, so it sums TOTAL over every data
            ' row, not just the edited one.
            _totalAmount = 0
            For i As Integer = 0 To _detailView.DataRowCount - 1
                _totalAmount += Val(_detailView.GetRowCellValue(i, "TOTAL"))
            Next
            RecalculateRow(row)
            ' CStr throws on a DBNull NAME; the empty Catch swallows that and leaves the label
            ' unchanged.
            _summaryLabel.Text = Trim(CStr(_detailView.GetRowCellValue(0, "NAME"))) & " : " & _totalAmount
        Catch ex As Exception
        End Try
        _isLoaded = False
    End Sub

    Public Sub UpdateRemainingQuantity()
        ' With _formState 1 and a positive QTY in the focused row, the remaining quantity is STOCK
        ' from the first _lookupData row minus the quantity box. For example, stock 50 and
        ' quantity 8 show 42.00, and a quantity at or above stock shows 0. _lookupData must
        ' already hold a row, or Tables(0).Rows(0) throws.
        If _formState = 1 AndAlso Val(_detailView.GetFocusedRowCellValue("QTY")) > 0 Then
            If Val(_quantityTextBox.Text) < Val(_lookupData.Tables(0).Rows(0)("STOCK")) Then
                _remainingTextBox.Text = Format(Val(_lookupData.Tables(0).Rows(0)("STOCK")) - Val(_quantityTextBox.Text), "#,##0.00")
            Else
                _remainingTextBox.Text = 0
            End If
        End If
    End Sub

    Private Sub HandleGridKeyDown(sender As Object, e As KeyEventArgs)
        ' Key actions on the focused detail row; nothing happens when no row is focused. Backspace
        ' clears the CODE, START_DATE or END_DATE cell under the focused column, with the dates
        ' set to DBNull. Escape moves focus to TotalBox.
        If _detailView.FocusedRowHandle < 0 Then Return
        Dim keyCode As Keys = e.KeyCode
        Select Case keyCode
            Case Keys.Back
                If _detailView.FocusedColumn IsNot Nothing AndAlso _detailView.FocusedColumn.Name = "colCODE" Then
                    _detailView.SetFocusedRowCellValue("CODE", "")
                End If
                If _detailView.FocusedColumn IsNot Nothing AndAlso _detailView.FocusedColumn.Name = "colSTART_DATE" Then
                    _detailView.SetFocusedRowCellValue("START_DATE", DBNull.Value)
                End If
                If _detailView.FocusedColumn IsNot Nothing AndAlso _detailView.FocusedColumn.Name = "colEND_DATE" Then
                    _detailView.SetFocusedRowCellValue("END_DATE", DBNull.Value)
                End If
            Case Keys.Delete
                ' DETAIL_IDX 0 marks a row that exists only in the grid, so it is removed from the
                ' grid alone. A positive id is also deleted from CUSTOMER_DETAIL before
                ' AddSaveParameters and ResetAndHide. A negative id matches neither branch, so
                ' that row is kept.
                Dim detailId As Double = Val(_detailView.GetFocusedRowCellValue("DETAIL_IDX"))
                If detailId = 0 Then
                    If MsgBox("Delete this row?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        _detailView.DeleteRow(_detailView.FocusedRowHandle)
                    End If
                ElseIf detailId > 0 Then
                    If MsgBox("Delete this saved row?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        _currentCode = "DELETE FROM CUSTOMER_DETAIL WHERE DETAIL_IDX = " & Val(_detailView.GetFocusedRowCellValue("DETAIL_IDX"))
                        _database.ExecuteNonQuery(_currentCode)
                        _detailView.DeleteRow(_detailView.FocusedRowHandle)
                        AddSaveParameters()
                        ResetAndHide()
                    End If
                End If
            Case Keys.Escape
                TotalBox.Focus()
            Case Keys.Enter
                ' Enter adds a row only on the last data row and only once that row has a CODE, so
                ' blank rows do not pile up.
                If _detailView.FocusedRowHandle = _detailView.DataRowCount - 1 AndAlso Trim(CStr(_detailView.GetRowCellValue(_detailView.FocusedRowHandle, "CODE"))) <> "" Then
                    Dim table As DataTable = CType(_detailGrid.DataSource, DataTable)
                    table.Rows.Add()
                    ' The new row gets HEADER_IDX from the first row of _headerData, which ties it
                    ' to the loaded header.
                    _detailView.SetRowCellValue(table.Rows.Count - 1, "HEADER_IDX", _headerData.Tables(0).Rows(0)("HEADER_IDX"))
                    _detailGrid.DataSource = table
                End If
        End Select
    End Sub

    Private Sub OpenEditorOnF2(sender As Object, e As KeyEventArgs)
        ' F2 asks for a new caption for the focused column of _selectionView, prefilled with its
        ' field name. An empty answer, which InputBox also returns on Cancel, keeps the old
        ' caption.
        If e.KeyCode = Keys.F2 Then
            Dim newCaption As String = InputBox("Enter the new column caption", "Column Caption", _selectionView.FocusedColumn.FieldName, -1, -1)
            If newCaption <> "" Then _selectionView.FocusedColumn.Caption = newCaption
        End If
    End Sub

    Private Sub MarkDataDirty(sender As Object, e As CellValueChangedEventArgs)
        ' Sets the flag that RecalculateRowTotals checks and then clears.
        _isLoaded = True
    End Sub

    Private Sub InvokeOnGridView(sender As Object, e As EventArgs)
        ' BeginInvoke queues the lambda to run after the current event returns, and then the
        ' editor is opened. DirectCast needs the active editor to be a TextEdit, or the queued
        ' call throws. The caret is placed after the last character.
        Dim view As GridView = TryCast(sender, GridView)
        view.GridControl.BeginInvoke(New MethodInvoker(Sub()
                                                           view.ShowEditor()
                                                           Dim edit = DirectCast(view.ActiveEditor, TextEdit)
                                                           edit.SelectionStart = edit.Text.Length
                                                       End Sub))
    End Sub

    Private Sub FlushPendingUpdates(sender As Object, e As CancelEventArgs)
        ' Validation only recalculates the totals and never cancels.
        RecalculateTotals()
    End Sub

    Private Sub DrawRowIndicator(sender As Object, e As RowIndicatorCustomDrawEventArgs)
    End Sub

    Private Sub ValidateLeaveEditor(sender As Object, e As EventArgs)
        ' When the focused row has a CODE_B, a typed value of zero or less (Val of empty text is
        ' 0) shows a message, resets value_C to 0 and moves to _priceColumn. A row without CODE_B
        ' sends focus to TotalBox. If the sender is not a TextEdit, TryCast gives Nothing and the
        ' resulting exception is swallowed.
        Try
            If Convert.ToString(_detailView.GetRowCellValue(_detailView.FocusedRowHandle, "CODE_B")) <> "" Then
                If Val(TryCast(sender, TextEdit).Text) <= 0 Then
                    MsgBox("Value must be greater than zero", MsgBoxStyle.Information)
                    _detailView.SetFocusedRowCellValue("value_C", 0)
                    _detailView.FocusedColumn = _priceColumn
                End If
            Else
                TotalBox.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CommitFirstBatch(sender As Object, e As EventArgs)
        ' Closing first means the next My.Forms access creates a fresh default instance, and its
        ' code box is then prefilled with _pendingSiteCode in Add mode. ShowDialog blocks until
        ' that form closes, so the rebind afterwards includes what was saved there. The highest
        ' SITE_ID for the company is selected, which is the newest site only when ids grow with
        ' each insert.
        My.Forms.SiteEntryForm.Close()
        AppSettings.IsEntryMode = True
        AppSettings.EntryMode = "Add"
        My.Forms.SiteEntryForm.CodeTextBox.Text = _pendingSiteCode
        My.Forms.SiteEntryForm.ShowDialog()
        My.Forms.SiteEntryForm.NameTextBox.Focus()
        BindSiteLookUp(_siteLookUp, "SELECT CODE, NAME FROM SITE WHERE COMPANY_ID = " & AppSettings.CompanyId & " ORDER BY NAME", "Site")
        _currentCode = "SELECT MAX(SITE_ID) FROM SITE WHERE COMPANY_ID = " & AppSettings.CompanyId
        _siteLookUp.EditValue = _database.ExecuteScalar(_currentCode)
    End Sub

    Private Sub CommitSecondBatch(sender As Object, e As EventArgs)
        ' Unit counterpart of CommitFirstBatch, using _pendingUnitCode, UnitEntryForm and the
        ' highest UNIT_ID.
        My.Forms.UnitEntryForm.Close()
        AppSettings.IsEntryMode = True
        AppSettings.EntryMode = "Add"
        My.Forms.UnitEntryForm.CodeTextBox.Text = _pendingUnitCode
        My.Forms.UnitEntryForm.ShowDialog()
        My.Forms.UnitEntryForm.NameTextBox.Focus()
        BindUnitLookUp(_unitLookUp, "SELECT CODE, NAME FROM UNIT WHERE COMPANY_ID = " & AppSettings.CompanyId & " ORDER BY NAME", "Units")
        _currentCode = "SELECT MAX(UNIT_ID) FROM UNIT WHERE COMPANY_ID = " & AppSettings.CompanyId
        _unitLookUp.EditValue = _database.ExecuteScalar(_currentCode)
    End Sub

    Private Sub CommitThirdBatch(sender As Object, e As EventArgs)
        ' Client counterpart, filling ItemLookUp from CLIENT ordered by CODE and selecting the
        ' highest CLIENT_ID.
        My.Forms.ClientEntryForm.Close()
        AppSettings.IsEntryMode = True
        AppSettings.EntryMode = "Add"
        My.Forms.ClientEntryForm.CodeTextBox.Text = _pendingClientCode
        My.Forms.ClientEntryForm.ShowDialog()
        My.Forms.ClientEntryForm.NameTextBox.Focus()
        BindClientLookUp(ItemLookUp, "SELECT CODE, NAME FROM CLIENT WHERE COMPANY_ID = " & AppSettings.CompanyId & " ORDER BY CODE", "Clients")
        _currentCode = "SELECT MAX(CLIENT_ID) FROM CLIENT WHERE COMPANY_ID = " & AppSettings.CompanyId
        ItemLookUp.EditValue = _database.ExecuteScalar(_currentCode)
    End Sub

    Private Sub RefreshGridTotals(sender As Object, e As EventArgs)
        ' Recomputes the focused data row, then SendKeys queues a Tab to the active window. If
        ' RecalculateRow throws, the exception is swallowed and no Tab is sent.
        Try
            RecalculateRow(_detailView.GetFocusedDataRow())
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub NoOpHandler(sender As Object, e As EventArgs)
    End Sub

    Private Sub ValidateModeSelection(sender As Object, e As CancelEventArgs)
        ' Sets the detail panel, apply button, ItemLookUp, status caption, site lookup source and
        ' active check box for the mode in _modeLabel; any other mode text changes nothing. View
        ' and Edit clear and lock ItemLookUp. Add unlocks ItemLookUp, shows the apply button and
        ' binds _siteLookUp to the CLIENT list.
        Select Case _modeLabel.Text
            Case "View"
                ' _captionLabel holds the include check box state as text, written by
                ' SaveFilterState and SaveStateOnExit, so View locks the detail panel when that
                ' box was checked.
                If _captionLabel.Text = "True" Then
                    _detailPanel.Enabled = False
                Else
                    _detailPanel.Enabled = True
                End If
                _applyButton.Visible = False
                ItemLookUp.Enabled = False
                ItemLookUp.EditValue = 0
                _statusLabel.Text = "Site List"
                BindSiteLookUp(_siteLookUp, "SELECT CODE, NAME FROM SITE WHERE COMPANY_ID = " & AppSettings.CompanyId & " ORDER BY CODE", "Site List")
                _activeCheckBox.Enabled = False
            Case "Edit"
                If _activeCheckBox.Checked = "True" Then
                    _detailPanel.Enabled = True
                Else
                    _detailPanel.Enabled = False
                End If
                _applyButton.Visible = False
                ItemLookUp.Enabled = False
                ItemLookUp.EditValue = 0
                _statusLabel.Text = "Unit List"
                BindSiteLookUp(_siteLookUp, "SELECT CODE, NAME FROM SITE WHERE COMPANY_ID = " & AppSettings.CompanyId & " ORDER BY NAME", "Site")
                _activeCheckBox.Enabled = True
            Case "Add"
                _detailPanel.Enabled = False
                _applyButton.Visible = True
                ItemLookUp.Enabled = True
                _statusLabel.Text = "Client List"
                BindClientLookUp(_siteLookUp, "SELECT CODE, NAME FROM CLIENT WHERE COMPANY_ID = " & AppSettings.CompanyId & " ORDER BY CODE", "Clients")
                _activeCheckBox.Enabled = False
        End Select
    End Sub

    Private Sub HighlightFocusedControl(sender As Object, e As EventArgs)
        ' Saves the control's current background in _highlightColor and paints it light green.
        ' Combo boxes also drop their list, and LookUpEdit controls open their popup; other
        ' control types are left alone. _highlightColor holds one colour, so it keeps only the
        ' last highlighted control's original.
        If TypeOf sender Is TextBox Then
            Dim textBox As TextBox = CType(sender, TextBox)
            _highlightColor = textBox.BackColor
            textBox.BackColor = Color.LightGreen
        ElseIf TypeOf sender Is ComboBox Then
            Dim comboBox As ComboBox = CType(sender, ComboBox)
            _highlightColor = comboBox.BackColor
            comboBox.BackColor = Color.LightGreen
            comboBox.DroppedDown = True
        ElseIf TypeOf sender Is LookUpEdit Then
            Dim lookUp As LookUpEdit = CType(sender, LookUpEdit)
            _highlightColor = lookUp.BackColor
            lookUp.BackColor = Color.LightGreen
            lookUp.ShowPopup()
        End If
    End Sub

    Private Sub SaveFilterState(sender As Object, e As CancelEventArgs)
        ' Unless _formState is -1, counts ORDERS for the product text, the company and the
        ' AppSettings period whose INCLUDED matches the check box. The Boolean is concatenated as
        ' True or False. The count goes to _documentNumberTextBox, which is enabled only while the
        ' box is checked. Both branches run the same query, and only Enabled differs.
        If _formState <> -1 Then
            If _includeCheckBox.Checked Then
                _documentNumberTextBox.Enabled = True
                ' Period dates are formatted with AppSettings.DateFormat and quoted, so the
                ' database must read that format as a date.
                _currentCode = "SELECT COUNT(*) FROM ORDERS WHERE PRODUCT = '" & Replace(ProductLookUp.Text, "'", "''") & "' AND ORDER_DATE >= '" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "' AND ORDER_DATE <= '" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & "' AND COMPANY_ID = " & AppSettings.CompanyId & " AND INCLUDED = '" & _includeCheckBox.Checked & "'"
                _documentNumberTextBox.Text = CStr(_database.ExecuteScalar(_currentCode))
            Else
                _documentNumberTextBox.Enabled = False
                _currentCode = "SELECT COUNT(*) FROM ORDERS WHERE PRODUCT = '" & Replace(ProductLookUp.Text, "'", "''") & "' AND ORDER_DATE >= '" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "' AND ORDER_DATE <= '" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & "' AND COMPANY_ID = " & AppSettings.CompanyId & " AND INCLUDED = '" & _includeCheckBox.Checked & "'"
                _documentNumberTextBox.Text = CStr(_database.ExecuteScalar(_currentCode))
            End If
        End If
        ' These two steps run even when _formState is -1; the category comes from the product's
        ' CATEGORY column.
        _captionLabel.Text = _includeCheckBox.Checked
        _categoryLookUp.EditValue = ProductLookUp.GetColumnValue("CATEGORY")
    End Sub

    Private Sub ProcessCheckoutRequest(sender As Object, e As EventArgs)
        ' Only ADMIN access may save. With exactly one selected row, SaveDocument runs when that
        ' row's CUSTOMER_IDX equals the numeric AmountLabel value. Zero or several selected rows
        ' do nothing and show no message.
        If AppSettings.UserAccess = "ADMIN" Then
            If _selectionView.SelectedRowsCount = 1 Then
                If _selectionView.GetFocusedRowCellValue("CUSTOMER_IDX") = Val(AmountLabel.Text) Then
                    SaveDocument()
                Else
                    MsgBox("Please select the current record.", MsgBoxStyle.Information)
                End If
            End If
        Else
            MsgBox("You do not have access to this function.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub RefreshSummaryText(sender As Object, e As CancelEventArgs)
        ' Copies the item's DATE column into _auditDateLabel.
        _auditDateLabel.Text = CStr(ItemLookUp.GetColumnValue("DATE"))
    End Sub

    Private Sub ShowFirstHint(sender As Object, e As EventArgs)
        ' Binds autocompletion from every CUSTOMER name; the sender must be a TextEdit, or CType
        ' throws.
        Dim textEdit As TextEdit = CType(sender, TextEdit)
        BindAutoComplete("SELECT NAME FROM CUSTOMER", textEdit)
    End Sub

    Private Sub ShowSecondHint(sender As Object, e As EventArgs)
        ' Same as ShowFirstHint, using CUSTOMER addresses.
        Dim textEdit As TextEdit = CType(sender, TextEdit)
        BindAutoComplete("SELECT ADDRESS FROM CUSTOMER", textEdit)
    End Sub

    Private Sub ReloadOnF5(sender As Object, e As KeyEventArgs)
        ' F5 reloads the product list into ProductLookUp through BindRegionLookUp and opens it.
        If e.KeyCode = Keys.F5 Then
            BindRegionLookUp(ProductLookUp, "SELECT CODE, NAME FROM PRODUCT", "Products")
            ProductLookUp.ShowPopup()
        End If
    End Sub

    Private Sub PreviewSelectedRow(sender As Object, e As EventArgs)
        Try
            ' When a row other than row 0 is focused and its CODE_B is empty, an Up key is sent so
            ' focus goes back one row. Errors from the late-bound comparison are swallowed.
            If _detailView.FocusedRowHandle <> 0 AndAlso _detailView.GetRowCellValue(_detailView.FocusedRowHandle, "CODE_B") = "" Then
                SendKeys.Send("{UP}")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SaveStateOnExit(sender As Object, e As EventArgs)
        ' Runs the same order count as SaveFilterState. When _formState is -1 it skips everything,
        ' including the _captionLabel update, and it never sets the category.
        If _formState <> -1 Then
            If _includeCheckBox.Checked Then
                _documentNumberTextBox.Enabled = True
                _currentCode = "SELECT COUNT(*) FROM ORDERS WHERE PRODUCT = '" & Replace(ProductLookUp.Text, "'", "''") & "' AND ORDER_DATE >= '" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "' AND ORDER_DATE <= '" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & "' AND COMPANY_ID = " & AppSettings.CompanyId & " AND INCLUDED = '" & _includeCheckBox.Checked & "'"
                _documentNumberTextBox.Text = CStr(_database.ExecuteScalar(_currentCode))
            Else
                _documentNumberTextBox.Enabled = False
                _currentCode = "SELECT COUNT(*) FROM ORDERS WHERE PRODUCT = '" & Replace(ProductLookUp.Text, "'", "''") & "' AND ORDER_DATE >= '" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "' AND ORDER_DATE <= '" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & "' AND COMPANY_ID = " & AppSettings.CompanyId & " AND INCLUDED = '" & _includeCheckBox.Checked & "'"
                _documentNumberTextBox.Text = CStr(_database.ExecuteScalar(_currentCode))
            End If
            _captionLabel.Text = _includeCheckBox.Checked
        End If
    End Sub

End Class

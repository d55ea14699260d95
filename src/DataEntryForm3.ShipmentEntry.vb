' Handles the events of a data-entry screen. A save handler checks required fields in a fixed
' order, then adds or updates a record depending on FormAdd. Grid clicks and key releases load the
' selected row through BindFields and switch the buttons between view and edit mode. Key handlers
' set AppSettings.LookupQuery, and for typed letters and digits also AppSettings.LookupText,
' before opening LookupForm. Validating handlers clean up numeric boxes with Val and recompute
' discount, tax, size, net and invoice-rate figures from one another, so the order in which boxes
' are validated decides which values are current.
Partial Public Class DataEntryForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks fields in screen order and stops at the first missing one, showing a message and
    ''' focusing that control so the user fixes one problem at a time. For combo boxes, an
    ''' unselected index and blank text both count as missing; Or evaluates both tests. Only when
    ''' every check passes does it branch on FormAdd. A value of 1 means a new record, which must
    ''' also pass the cycle-number duplicate check before SaveRecord. Any other value calls
    ''' UpdateData. The success message follows either branch.
    ''' </summary>
    Private Sub OnSaveClick(sender As Object, e As EventArgs)
        If ComboBoxThree.SelectedIndex = -1 Or Trim(ComboBoxThree.Text) = "" Then
            MsgBox("Line Name Required.", MsgBoxStyle.Information)
            ComboBoxThree.Focus()
            Exit Sub
        End If
        If cmbShipmentNo.SelectedIndex = -1 Or Trim(cmbShipmentNo.Text) = "" Then
            MsgBox("Shipment No Required.", MsgBoxStyle.Information)
            cmbShipmentNo.Focus()
            Exit Sub
        End If
        If ComboBoxTwo.SelectedIndex = -1 Or Trim(ComboBoxTwo.Text) = "" Then
            MsgBox("Currency Required.", MsgBoxStyle.Information)
            ComboBoxTwo.Focus()
            Exit Sub
        End If
        ' Account and reference are compared without Trim, so a value of only spaces passes here,
        ' unlike the trimmed checks around them.
        If TextBoxSix.Text = "" Then
            MsgBox("Account Required.", MsgBoxStyle.Information)
            TextBoxSix.Focus()
            Exit Sub
        End If
        If _referenceTextBox.Text = "" Then
            MsgBox("Reference Required.", MsgBoxStyle.Information)
            _referenceTextBox.Focus()
            Exit Sub
        End If
        If Trim(txtCycleNo.Text) = "" Then
            MsgBox("Cycle No Required.", MsgBoxStyle.Information)
            txtCycleNo.Focus()
            Exit Sub
        End If
        ' Tax type needs only a selected index; its text is not checked the way the combos above
        ' are.
        If _taxTypeComboBox.SelectedIndex = -1 Then
            MsgBox("Tax Type Required.", MsgBoxStyle.Information)
            _taxTypeComboBox.Focus()
            Exit Sub
        End If
        If Trim(TextBoxTwentyOne.Text) = "" Then
            MsgBox("Amount Required.", MsgBoxStyle.Information)
            TextBoxTwentyOne.Focus()
            Exit Sub
        End If
        If Trim(txtEntrySize.Text) = "" Then
            MsgBox("Size Required.", MsgBoxStyle.Information)
            txtEntrySize.Focus()
            Exit Sub
        End If
        ' Val returns 0 for text with no leading number, so "abc" or "0.00" passes the blank test
        ' above but is rejected here.
        If Val(txtEntrySize.Text) = 0 Then
            MsgBox("Size Required.", MsgBoxStyle.Information)
            txtEntrySize.Focus()
            Exit Sub
        End If
        ' An invoice rate number is demanded only once the invoice rate is positive; a zero or
        ' empty rate lets an empty number through.
        If Val(txtInvoiceRate.Text) > 0 AndAlso txtInvoiceRateNo.Text = "" Then
            MsgBox("Invoice Rate No Required.", MsgBoxStyle.Information)
            txtInvoiceRateNo.Focus()
            Exit Sub
        End If
        'start save data
        If FormAdd = 1 Then
            ' The duplicate cycle-number check runs only when adding; updates skip it.
            If IsCycleCodeDuplicated() Then
                MsgBox("Cycle No is duplicated, please enter another one", MsgBoxStyle.Information)
                txtCycleNo.Focus()
                Exit Sub
            End If
            SaveRecord()
        Else
            UpdateData()
        End If
        MsgOperationSuccessfully()

    End Sub

    ''' <summary>
    ''' Runs a cancel confirmation after two permission checks. A role index other than 0 without
    ''' DataEntryScreen access is refused. Role index 0 skips that test but still needs add
    ''' permission for DataEntry. On Yes, BindFields reloads the fields from the selection before
    ''' CancelEdit.
    ''' </summary>
    Private Sub OnConfirmClick(sender As Object, e As EventArgs)

        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("DataEntryScreen") Then
            MsgBox("You are able to view only,you do not have permission to update or add record", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The empty Then branch means only a missing add permission acts here, and it reuses the
        ' same view-only message.
        If AppSettings.CanAdd("DataEntry") Then
        Else
            MsgBox("You are able to view only,you do not have permission to update or add record", MsgBoxStyle.Information)
            Exit Sub
        End If

        If MsgBox("Are you sure you want to cancel?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            BindFields()
            CancelEdit()
        End If
    End Sub

    Private Sub OnRefreshClick(sender As Object, e As EventArgs)
        InitializeForm()
    End Sub

    Private Sub OnCloseClick(sender As Object, e As EventArgs)
        CloseWithConfirm()
    End Sub

    Private Sub OnClearSearchClick(sender As Object, e As EventArgs)
        ' Passes an empty search term to Search, the same call the reset handler below makes.
        Search("")
    End Sub

    Private Sub OnResetSearchClick(sender As Object, e As EventArgs)
        Search("")
    End Sub

    ''' <summary>
    ''' Relies on late binding, so sender must be a combo-box-like control with Items, SelectedIndex
    ''' and DroppedDown. The first item is selected only when items exist and nothing is chosen yet,
    ''' and the list is then opened.
    ''' </summary>
    Private Sub OnFormShown(sender As Object, e As EventArgs)
        If sender.Items.Count > 0 And sender.SelectedIndex = -1 Then
            sender.SelectedIndex = 0
        End If
        sender.DroppedDown = True
    End Sub

    Private Sub OnCodeKeyPress(sender As Object, e As KeyPressEventArgs)
        ' Enter (character 13) is turned into a Tab keystroke so that pressing Enter moves focus
        ' to the next control.
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub OnPlaceholderClick(sender As Object, e As EventArgs)
    End Sub

    Private Sub OnPreviewKeyDown(sender As Object, e As KeyEventArgs)
    End Sub

    Private Sub OnPreviewKeyUp(sender As Object, e As KeyEventArgs)
    End Sub

    Private Sub OnPlaceholderEnter(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Filters keys for numeric boxes. Enter moves focus, but the key still goes through the checks
    ''' below, and backspace (8) is always let through. _dotEntered is shared by every box using
    ''' this handler, so it is reset from the sender's own text: while the text has no dot, one dot
    ''' is accepted. After a dot is accepted, later dots fall through to the digit test until the
    ''' text no longer contains one.
    ''' </summary>
    Private Sub OnAmountKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("{TAB}")
        End If
        If e.KeyChar = ChrW(8) Then
            Exit Sub
        End If
        If Not sender.Text.Contains(".") Then
            _dotEntered = False
        End If
        If e.KeyChar = "."c And Not _dotEntered Then
            _dotEntered = True
            Exit Sub
        End If
        ' Only the adjustment box accepts a minus sign, tracked the same way through
        ' _minusEntered; where the sign lands in the text is not checked.
        If sender.Equals(_adjustmentTextBox) Then
            If Not sender.Text.Contains("-") Then
                _minusEntered = False
            End If
            If e.KeyChar = "-"c And Not _minusEntered Then
                _minusEntered = True
                Exit Sub
            End If
        End If
        ' Any key AppSettings.IsDigitKey rejects is replaced by character 0, so it is not typed.
        If Not AppSettings.IsDigitKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' And binds tighter than Or, so the test reads as three ranges: A-Z (65-90), a-z (97-122) and
    ''' 0-9 (48-57). Such a key in the account, reference or invoice-rate-number box opens
    ''' LookupForm modally. The typed character goes in AppSettings.LookupText, and the sending box
    ''' chooses the query name. The key itself is not cancelled.
    ''' </summary>
    Private Sub OnCodeLetterKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("{TAB}")
        End If
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            AppSettings.LookupText = CStr(e.KeyChar)
            If sender.Equals(TextBoxSix) Then
                AppSettings.LookupQuery = "AccountSearch"
                My.Forms.LookupForm.ShowDialog()
            End If
            If sender.Equals(_referenceTextBox) Then
                AppSettings.LookupQuery = "ReferenceSearch"
                My.Forms.LookupForm.ShowDialog()
            End If
            If sender.Equals(txtInvoiceRateNo) Then
                AppSettings.LookupQuery = "InvoiceSearch"
                My.Forms.LookupForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' In add mode, entering this control clears LabelThree and the reference box and copies
    ''' "Default" to ComboBoxTwo when ComboBoxThree shows "Default". In edit mode it does nothing.
    ''' </summary>
    Private Sub OnEditEnter(sender As Object, e As EventArgs)
        If FormAdd = 1 Then
            LabelThree.Text = ""
            _referenceTextBox.Clear()
            If ComboBoxThree.Text = "Default" Then
                ComboBoxTwo.Text = "Default"
            End If
        End If
    End Sub

    Private Sub OnFormClosing(sender As Object, e As System.ComponentModel.CancelEventArgs)
        ' When cmbShipmentNo reads "Local" and ComboBoxTwo reads "Foreign", it warns and forces
        ' ComboBoxTwo to index 1. e.Cancel is never set, so the event goes on with the changed
        ' value.
        If cmbShipmentNo.Text = "Local" And ComboBoxTwo.Text = "Foreign" Then
            MsgBox("This selection is not allowed.", MsgBoxStyle.Information)
            ComboBoxTwo.SelectedIndex = 1
        End If
    End Sub

    Private Sub OnDateRangeValidating(sender As Object, e As System.ComponentModel.CancelEventArgs)
        ' Compares dates only, ignoring time of day. The message is the only effect, since
        ' e.Cancel is left alone and focus can still move on.
        If _endDatePicker.Value.Date > _limitDatePicker.Value.Date Then
            MsgBox("The date " & _endDatePicker.Value.Date & " is later than " & _limitDatePicker.Value.Date & ".", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub OnSupplierChanged(sender As Object, e As EventArgs)
        ' LoadSupplierDetails runs only when ComboBoxTwo has a real selection.
        If ComboBoxTwo.SelectedIndex <> -1 Then
            LoadSupplierDetails()
        End If
    End Sub

    Private Sub OnSelectedRowChanged(sender As Object, e As EventArgs)
        If _taxTypeComboBox.SelectedIndex <> -1 Then
            ' The combo's selected index is used as a row index into the first table of
            ' _taxDataSet, so the combo items must be in the same order as those rows. A Type of
            ' "P" labels the rate as a percentage and "V" as a value. Any other type leaves the
            ' labels as they were, but both rates are still copied.
            Dim rateType As Object = _taxDataSet.Tables(0).Rows(_taxTypeComboBox.SelectedIndex)("Type")
            If rateType = "P" Then
                _rateKindLabel.Text = "Percentage"
                _rateKindText.Text = "%"
            ElseIf rateType = "V" Then
                _rateKindLabel.Text = "Value"
                _rateKindText.Text = "Amount"
            End If
            _discountRateTextBox.Text = CStr(_taxDataSet.Tables(0).Rows(_taxTypeComboBox.SelectedIndex)("DiscountRate"))
            _taxRateTextBox.Text = CStr(_taxDataSet.Tables(0).Rows(_taxTypeComboBox.SelectedIndex)("TaxRate"))
        End If
    End Sub

    Private Sub OnHelpKeyDown(sender As Object, e As KeyEventArgs)
        ' F1 opens LookupForm modally with the help query. F2 shows ListForm as an MDI child of
        ' SessionInfo without waiting for it.
        Select Case e.KeyCode
            Case Keys.F1
                AppSettings.LookupQuery = "HelpSearch"
                My.Forms.LookupForm.ShowDialog()
            Case Keys.F2
                My.Forms.ListForm.MdiParent = My.Forms.SessionInfo
                My.Forms.ListForm.Show()
        End Select
    End Sub

    Private Sub OnHelpClick(sender As Object, e As EventArgs)
        AppSettings.LookupQuery = "AccountSearch"
        My.Forms.LookupForm.ShowDialog()
    End Sub

    Private Sub OnListKeyDown(sender As Object, e As KeyEventArgs)
        ' Uses the same keys as the help handler above, but with the list query.
        Select Case e.KeyCode
            Case Keys.F1
                AppSettings.LookupQuery = "ListSearch"
                My.Forms.LookupForm.ShowDialog()
            Case Keys.F2
                My.Forms.ListForm.MdiParent = My.Forms.SessionInfo
                My.Forms.ListForm.Show()
        End Select
    End Sub

    Private Sub OnListHelpClick(sender As Object, e As EventArgs)
        AppSettings.LookupQuery = "ListHelpSearch"
        My.Forms.LookupForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Delete resets the invoice-rate section and the shared AppSettings discount and tax totals to
    ''' zero rather than removing a record. Text boxes get "0.00", except TextBoxNine and the two
    ''' labels, which get "0". F1 opens the invoice-rate lookup.
    ''' </summary>
    Private Sub OnDeleteKeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Delete
                AppSettings.DiscountTotal = 0
                AppSettings.TaxTotal = 0
                _itemCountLabel.Text = CStr(0)
                LabelTwenty.Text = CStr(0)
                txtInvoiceRateNo.Text = ""
                TextBoxNine.Text = "0"
                _netAmountTextBox.Text = "0.00"
                _percentTextBox.Text = "0.00"
                _rateTextBox.Text = "0.00"
                _extraTextBox.Text = "0.00"
                TextBoxTen.Text = "0.00"
                _baseAmountTextBox.Text = "0.00"
                _firstShareTextBox.Text = "0.00"
                _secondShareTextBox.Text = "0.00"
                TextBoxEleven.Text = "0.00"
                txtInvoiceRate.Text = "0.00"
            Case Keys.F1
                AppSettings.LookupQuery = "InvoiceRateSearch"
                My.Forms.LookupForm.ShowDialog()
        End Select
    End Sub

    Private Sub OnOpenHelpClick(sender As Object, e As EventArgs)
        AppSettings.LookupQuery = "OpenHelpSearch"
        My.Forms.LookupForm.ShowDialog()
    End Sub

    Private Sub OnDueDateChanged(sender As Object, e As EventArgs)
        ' The start date is the end date plus the departure days. Val turns blank or non-numeric
        ' days into 0 and keeps fractions, so an end date on the 10th with "3" gives the 13th.
        _startDatePicker.Value = _endDatePicker.Value.AddDays(Val(txtDepartureDays.Text))
    End Sub

    Private Sub OnDueDateValueChanged(sender As Object, e As EventArgs)
        ' Does the same calculation as the handler above, wired to a different event.
        _startDatePicker.Value = _endDatePicker.Value.AddDays(Val(txtDepartureDays.Text))
    End Sub

    ''' <summary>
    ''' With a row selected, shows its values through BindFields and puts the buttons in view mode:
    ''' edit, print and delete on, save and cancel off. The key-up handler below does the same, so
    ''' moving with arrow keys keeps the fields in step.
    ''' </summary>
    Private Sub OnCellClick(sender As Object, e As DataGridViewCellEventArgs)
        If _listGrid.SelectedRows.Count <> 0 Then
            BindFields()
            _editButton.Enabled = True
            _printButton.Enabled = True
            _deleteButton.Enabled = True
            _saveButton.Enabled = False
            _cancelButton.Enabled = False
        End If
    End Sub

    Private Sub OnGridKeyUp(sender As Object, e As KeyEventArgs)
        If _listGrid.SelectedRows.Count <> 0 Then
            BindFields()
            _editButton.Enabled = True
            _printButton.Enabled = True
            _deleteButton.Enabled = True
            _saveButton.Enabled = False
            _cancelButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opening a row for edit needs the same role and DataEntryScreen check as cancelling, plus
    ''' update (not add) permission on DataEntry. BindFields runs before BeginEdit so editing starts
    ''' from the selected row's values.
    ''' </summary>
    Private Sub OnGridCellClick(sender As Object, e As DataGridViewCellEventArgs)
        If _listGrid.SelectedRows.Count <> 0 Then
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("DataEntryScreen") Then
                MsgBox("You are able to view only,you do not have permission to update or add record", MsgBoxStyle.Information)
                Exit Sub
            End If
            If Not AppSettings.CanUpdate("DataEntry") Then
                MsgBox("You are able to view only,you do not have permission to update or add record", MsgBoxStyle.Information)
                Exit Sub
            End If
            BindFields()
            BeginEdit()
        End If
    End Sub

    Private Sub OnValidatingCode(sender As Object, e As System.ComponentModel.CancelEventArgs)
        ' Assigning Val's Double result back to Text normalises the entry, so "12abc" becomes "12"
        ' and a blank box becomes "0".
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub OnValidatingQuantity(sender As Object, e As System.ComponentModel.CancelEventArgs)
        sender.Text = Val(sender.Text)
        ' Discount, tax and the adjustment are all added to the amount, not subtracted. For
        ' example, amount 200, discount rate 10, tax rate 5 and no adjustment give 20.00, 10.00
        ' and a size of 230.00.
        _discountValueTextBox.Text = Format(Val(TextBoxTwentyOne.Text) * Val(_discountRateTextBox.Text) / 100, "0.00")
        ' Size is summed from the two-decimal discount and tax values just written back, not from
        ' the raw products.
        _taxValueTextBox.Text = Format(Val(TextBoxTwentyOne.Text) * Val(_taxRateTextBox.Text) / 100, "0.00")
        txtEntrySize.Text = Format(Val(TextBoxTwentyOne.Text) + Val(_discountValueTextBox.Text) + Val(_taxValueTextBox.Text) + Val(_adjustmentTextBox.Text), "0.00")
        ' Net is written unformatted, so "230.00" becomes "230".
        _netAmountTextBox.Text = CStr(Val(txtEntrySize.Text))
    End Sub

    ''' <summary>
    ''' Each share box is read as a percentage of the base and then replaced by the amount it
    ''' yields. For example, net 1000 and percent 10 give a base of 100.00. First, second and
    ''' TextBoxEleven shares of 5, 2 and 3 become 5.00, 2.00 and 3.00, for an invoice rate of
    ''' 110.00.
    ''' </summary>
    Private Sub OnValidatingTotals(sender As Object, e As System.ComponentModel.CancelEventArgs)
        _baseAmountTextBox.Text = Format(Val(_netAmountTextBox.Text) * Val(_percentTextBox.Text) / 100, "0.00")
        _firstShareTextBox.Text = Format(Val(_baseAmountTextBox.Text) * Val(_firstShareTextBox.Text) / 100, "0.00")
        _secondShareTextBox.Text = Format(Val(_baseAmountTextBox.Text) * Val(_secondShareTextBox.Text) / 100, "0.00")
        TextBoxEleven.Text = Format(Val(_baseAmountTextBox.Text) * Val(TextBoxEleven.Text) / 100, "0.00")
        txtInvoiceRate.Text = Format(Val(_baseAmountTextBox.Text) + Val(_firstShareTextBox.Text) + Val(_secondShareTextBox.Text) + Val(TextBoxEleven.Text), "0.00")
    End Sub

    Private Sub OnValidatingDiscount(sender As Object, e As System.ComponentModel.CancelEventArgs)
        sender.Text = Val(sender.Text)
        ' Recomputes only the discount value; size and net wait until the quantity or subtotal
        ' handler runs.
        _discountValueTextBox.Text = Format(Val(TextBoxTwentyOne.Text) * Val(_discountRateTextBox.Text) / 100, "0.00")
    End Sub

    Private Sub OnValidatingTax(sender As Object, e As System.ComponentModel.CancelEventArgs)
        sender.Text = Val(sender.Text)
        ' Recomputes only the tax value, leaving size and net to the quantity or subtotal handler.
        _taxValueTextBox.Text = Format(Val(TextBoxTwentyOne.Text) * Val(_taxRateTextBox.Text) / 100, "0.00")
    End Sub

    Private Sub OnValidatingSubtotal(sender As Object, e As System.ComponentModel.CancelEventArgs)
        sender.Text = Val(sender.Text)
        ' Like the quantity handler, this total includes the adjustment, but it is not formatted.
        ' For example, 200 + 20 + 10 + (-5) gives "225".
        txtEntrySize.Text = CStr(Val(TextBoxTwentyOne.Text) + Val(_discountValueTextBox.Text) + Val(_taxValueTextBox.Text) + Val(_adjustmentTextBox.Text))
        _netAmountTextBox.Text = CStr(Val(txtEntrySize.Text))
    End Sub

    Private Sub OnLayoutChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub OnKeyPreviewHandled(sender As Object, e As KeyEventArgs)
    End Sub

    ''' <summary>
    ''' Runs a search rather than a save. Search type and account are required. The type text "Type
    ''' 1" to "Type 3" picks the SearchType value, and the search box is reduced to a number by Val
    ''' before it enters the query. Any other type text leaves _sqlQuery as it was.
    ''' </summary>
    Private Sub SaveRecords(sender As Object, e As EventArgs)
        If _searchTypeComboBox.SelectedIndex = -1 Then
            MsgBox("Search Type Required.", MsgBoxStyle.Information)
            _searchTypeComboBox.Focus()
            Exit Sub
        End If
        If Trim(TextBoxSix.Text) = "" Then
            MsgBox("Account Required.", MsgBoxStyle.Information)
            TextBoxSix.Focus()
            Exit Sub
        End If
        Dim ds As DataSet = New DataSet()
        Select Case _searchTypeComboBox.Text
            Case "Type 1"
                _sqlQuery = "SELECT * FROM SearchView WHERE Code = " & CStr(Val(_searchTextBox.Text)) & " AND SearchType = 1"
            Case "Type 2"
                _sqlQuery = "SELECT * FROM SearchView WHERE Code = " & CStr(Val(_searchTextBox.Text)) & " AND SearchType = 2"
            Case "Type 3"
                _sqlQuery = "SELECT * FROM SearchView WHERE Code = " & CStr(Val(_searchTextBox.Text)) & " AND SearchType = 3"
        End Select
        Database2.FillDataSet(_sqlQuery, ds)
        ' The grid is cleared first so grid row i matches table row i. Each new row gets code 0
        ' and an unticked select cell alongside the copied columns.
        _resultsGrid.Rows.Clear()
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            _resultsGrid.Rows.Add()
            _resultsGrid.Rows(i).Cells("dgc_dgClCode").Value = 0
            _resultsGrid.Rows(i).Cells("dgc_dgClSelect").Value = False
            _resultsGrid.Rows(i).Cells("dgc_No").Value = ds.Tables(0).Rows(i)("No")
            _resultsGrid.Rows(i).Cells("dgc_Date").Value = ds.Tables(0).Rows(i)("Date")
            _resultsGrid.Rows(i).Cells("dgc_Supplier").Value = ds.Tables(0).Rows(i)("Supplier")
            _resultsGrid.Rows(i).Cells("dgc_Account").Value = ds.Tables(0).Rows(i)("Account")
            _resultsGrid.Rows(i).Cells("dgc_Reference").Value = ds.Tables(0).Rows(i)("Reference")
            _resultsGrid.Rows(i).Cells("Description").Value = ds.Tables(0).Rows(i)("Description")
            _resultsGrid.Rows(i).Cells("dgc_Amount").Value = ds.Tables(0).Rows(i)("Amount")
            _resultsGrid.Rows(i).Cells("dgc_DiscountRate").Value = ds.Tables(0).Rows(i)("DiscountRate")
            _resultsGrid.Rows(i).Cells("dgc_Discount").Value = ds.Tables(0).Rows(i)("Discount")
            _resultsGrid.Rows(i).Cells("TaxRate").Value = ds.Tables(0).Rows(i)("TaxRate")
            _resultsGrid.Rows(i).Cells("Tax").Value = ds.Tables(0).Rows(i)("Tax")
            _resultsGrid.Rows(i).Cells("Adjustment").Value = ds.Tables(0).Rows(i)("Adjustment")
            _resultsGrid.Rows(i).Cells("Total").Value = ds.Tables(0).Rows(i)("Total")
            _resultsGrid.Rows(i).Cells("dgc_InvoiceNo").Value = ds.Tables(0).Rows(i)("InvoiceNo")
            _resultsGrid.Rows(i).Cells("dgc_InvoiceRate").Value = ds.Tables(0).Rows(i)("InvoiceRate")
            _resultsGrid.Rows(i).Cells("Notes").Value = ds.Tables(0).Rows(i)("Notes")
            _resultsGrid.Rows(i).Cells("dgc_UserName").Value = ds.Tables(0).Rows(i)("UserName")
        Next
        _resultsGrid.Focus()
    End Sub

    Private Sub OnHighlightEnter(sender As Object, e As EventArgs)
        ' Focus handlers paint the control aquamarine on enter and white on leave, relying on
        ' sender having a BackColor.
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub OnHighlightLeave(sender As Object, e As EventArgs)
        sender.BackColor = Color.White
    End Sub

End Class

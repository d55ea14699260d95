Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class ReportForm6
    Inherits Form

    ''' <summary>
    ''' Saving runs in three phases. First, every entry group whose number box holds a positive
    ''' value must have both of its combos chosen; otherwise the user is told, focus goes to the
    ''' first unchosen combo and nothing is saved. Second, each complete group is written through
    ''' the eight-argument SaveRecord. Third, the entry boxes are cleared and the grid is reloaded
    ''' through the two-argument SaveRecord.
    ''' </summary>
    Private Sub SaveRecords(ByVal sender As Object, ByVal e As EventArgs)
        ' Val reads only the leading number, so "3abc" gives 3 and turns the checks on, while
        ' blank or non-numeric text gives 0. That skips this group here and also at save time,
        ' since the save test repeats the same Val condition.
        If Val(_textFile.Text) > 0 Then
            If GetSelectedIndex(CountryCombo) = -1 Then
                ShowMessageBox("", MsgBoxStyle.Information, Nothing)
                FocusControl(CountryCombo)
                Exit Sub
            End If
            If GetSelectedIndex(StateCombo) = -1 Then
                ShowMessageBox("", MsgBoxStyle.Information, Nothing)
                FocusControl(StateCombo)
                Exit Sub
            End If
        End If
        If Val(_textBand.Text) > 0 Then
            If GetSelectedIndex(RoleCombo) = -1 Then
                ShowMessageBox("", MsgBoxStyle.Information, Nothing)
                FocusControl(RoleCombo)
                Exit Sub
            End If
            If GetSelectedIndex(TerritoryCombo) = -1 Then
                ShowMessageBox("", MsgBoxStyle.Information, Nothing)
                FocusControl(TerritoryCombo)
                Exit Sub
            End If
        End If
        If Val(_textOrder.Text) > 0 Then
            If GetSelectedIndex(CurrencyCombo) = -1 Then
                ShowMessageBox("", MsgBoxStyle.Information, Nothing)
                FocusControl(CurrencyCombo)
                Exit Sub
            End If
            If GetSelectedIndex(LanguageCombo) = -1 Then
                ShowMessageBox("", MsgBoxStyle.Information, Nothing)
                FocusControl(LanguageCombo)
                Exit Sub
            End If
        End If
        ' The period bounds use the configured date format, so the scalar lookup below is limited
        ' to the current period and company.
        Dim filterText As String = ""
        filterText = "" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & ""
        Dim recordNo As Integer = 0
        _sqlText = "" & CStr(_monthFilterId) & "" & filterText & "" & CStr(AppSettings.CompanyId)
        ' The record number is fetched once, before any save, and all three groups share it.
        recordNo = ToInt(_command.GetScalar(_sqlText))
        ' A group is saved only when both of its selections exist and its number is positive. With
        ' the checks above, a group whose number is zero or non-numeric is simply left out rather
        ' than rejected.
        If Not GetSelectedIndex(StateCombo) = -1 And Not GetSelectedIndex(CountryCombo) = -1 And Val(_textFile.Text) > 0 Then
            ' Arguments are the month filter, the country and state keys, the shared record
            ' number, the amount label rounded to an integer, the end date in the short format,
            ' the group's number and its trimmed companion text. CDate throws if the end-date text
            ' is not a date, and any earlier group would already be saved by then.
            SaveRecord(_monthFilterId, ToInt(GetSelectedValue(CountryCombo)), ToInt(GetSelectedValue(StateCombo)), recordNo, CInt(RoundValue(Val(AmountLabel.Text))), Format(CDate(EndDateEdit.Text), AppSettings.ShortDateFormat), Val(_textFile.Text), Trim(_textFolder.Text))
        End If
        ' Same pattern for the second group: the role combo supplies the first key and the
        ' territory combo the second.
        If Not GetSelectedIndex(TerritoryCombo) = -1 And Not GetSelectedIndex(RoleCombo) = -1 And Val(_textBand.Text) > 0 Then
            SaveRecord(_monthFilterId, ToInt(GetSelectedValue(RoleCombo)), ToInt(GetSelectedValue(TerritoryCombo)), recordNo, CInt(RoundValue(Val(AmountLabel.Text))), Format(CDate(EndDateEdit.Text), AppSettings.ShortDateFormat), Val(_textBand.Text), Trim(_textTier.Text))
        End If
        ' Third group: currency gives the first key and language the second.
        If Not GetSelectedIndex(LanguageCombo) = -1 And Not GetSelectedIndex(CurrencyCombo) = -1 And Val(_textOrder.Text) > 0 Then
            SaveRecord(_monthFilterId, ToInt(GetSelectedValue(CurrencyCombo)), ToInt(GetSelectedValue(LanguageCombo)), recordNo, CInt(RoundValue(Val(AmountLabel.Text))), Format(CDate(EndDateEdit.Text), AppSettings.ShortDateFormat), Val(_textOrder.Text), Trim(_textSequence.Text))
        End If
        ShowMessageBox("", MsgBoxStyle.Information, Nothing)
        ' The summary dialog opens only when the chosen country equals the configured default and
        ' the print-on-save setting matches. SummaryMode is assigned before the dialog is shown.
        If GetSelectedValue(CountryCombo) = AppSettings.DefaultCountryValue AndAlso ToUpperText(AppSettings.PrintOnSave) = "" Then
            AppSettings.SummaryMode = ""
            ShowFormDialog(My.Forms.SummaryForm)
        End If
        ' The boxes are cleared only after every save has read them, so the next entry starts with
        ' all groups inactive.
        ClearTextBox(_textFile)
        ClearTextBox(_textFolder)
        ClearTextBox(_textBand)
        ClearTextBox(_textTier)
        ClearTextBox(_textOrder)
        ClearTextBox(_textSequence)
        ' Every path reloads the grid with the default filter and the rounded amount. Answering
        ' Yes keeps the user entering, by reconfiguring controls and focusing the first box. No,
        ' or the prompt being turned off, returns to the ready state with focus on the refresh
        ' button.
        If ToUpperText(AppSettings.AskToContinue) = "" Then
            If ShowMessageBox("", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                SaveRecord(AppSettings.DefaultFilter, CInt(RoundValue(Val(AmountLabel.Text))))
                ConfigureControls()
                FocusControl(_textFile)
            Else
                SaveRecord(AppSettings.DefaultFilter, CInt(RoundValue(Val(AmountLabel.Text))))
                ShowReadyState()
                FocusControl(RefreshButton)
            End If
        Else
            SaveRecord(AppSettings.DefaultFilter, CInt(RoundValue(Val(AmountLabel.Text))))
            ShowReadyState()
            FocusControl(RefreshButton)
        End If
    End Sub

    ''' <summary>
    ''' When MatchesExpectedTotal is true, only a critical message is shown and the result code is
    ''' left alone. e.Cancel is never set, so focus can still leave the control.
    ''' </summary>
    Private Sub ValidateBeforeClose(ByVal sender As Object, ByVal e As CancelEventArgs)
        If MatchesExpectedTotal() Then
            ShowMessageBox("", MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End If
        ' The trimmed price is left-padded to five characters with repeated fill text: "42" has
        ' length 2, so 5 - 2 = 3 fill copies precede it.
        ResultCodeBox.Text = RepeatText(5 - GetStringLength(Trim(PriceTextBox.Text)), "") & Trim(PriceTextBox.Text)
    End Sub

    ''' <summary>
    ''' The three editor openers share one guard: a positive amount in AmountLabel. Each sets its
    ''' own AppSettings mode field before ShowDialog, and ShowDialog returns only when the editor
    ''' closes.
    ''' </summary>
    Private Sub OpenFirstEditor(ByVal sender As Object, ByVal e As EventArgs)
        If Val(AmountLabel.Text) > 0 Then
            AppSettings.entryMode = ""
            My.Forms.FirstEditorForm.ShowDialog()
        End If
    End Sub

    Private Sub OpenSecondEditor(ByVal sender As Object, ByVal e As EventArgs)
        If Val(AmountLabel.Text) > 0 Then
            AppSettings.editMode = ""
            My.Forms.SecondEditorForm.ShowDialog()
        End If
    End Sub

    Private Sub OpenThirdEditor(ByVal sender As Object, ByVal e As EventArgs)
        If Val(AmountLabel.Text) > 0 Then
            AppSettings.currentMode = ""
            My.Forms.ThirdEditorForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Runs only in the matching form mode. The price is fetched for the period, company and
    ''' selected branch, then padded into ResultCodeBox the same way ValidateBeforeClose does.
    ''' </summary>
    Private Sub PersistEditValues(ByVal sender As Object, ByVal e As CancelEventArgs)
        If AppSettings.FormMode = "" Then
            _sqlText = "" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & "" & CStr(AppSettings.CompanyId) & "" & BranchLookup.EditValue & ""
            PriceTextBox.Text = CStr(_command.GetScalar(_sqlText))
            ResultCodeBox.Text = RepeatText(5 - GetStringLength(Trim(PriceTextBox.Text)), "") & Trim(PriceTextBox.Text)
            ' Quantity is looked up with the same period, company and branch values, but only when
            ' the show-quantity setting matches.
            If ToUpperText(AppSettings.ShowQuantity) = "" Then
                _sqlText = "" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & "" & CStr(AppSettings.CompanyId) & "" & BranchLookup.EditValue & ""
                QuantityTextBox.Text = CStr(_command.GetScalar(_sqlText))
            End If
            ' The currency box is filled from a column of the selected branch row and then taken
            ' out of the tab order.
            CurrencyLookup.Text = CStr(BranchLookup.GetColumnValue(""))
            SetEditTabStop(CurrencyLookup, False)
        End If
    End Sub

    ''' <summary>
    ''' Acts only when exactly one grid row is selected. If the focused row's cell equals the amount
    ''' label's number, the summary report opens for the rounded amount; any other value just
    ''' informs the user.
    ''' </summary>
    Private Sub OpenSelectedRecord(ByVal sender As Object, ByVal e As EventArgs)
        If GetSelectedRowsCount(ItemGridView) = 1 Then
            If ItemGridView.GetFocusedRowCellValue("") = Val(AmountLabel.Text) Then
                ShowSummaryReport(CInt(RoundValue(Val(AmountLabel.Text))), AppSettings.ReportTitle, False)
            Else
                ShowMessageBox("", MsgBoxStyle.Information, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' One order date drives every date field. The grid's first row gets the order date's text,
    ''' while the four date editors get its EditValue.
    ''' </summary>
    Private Sub RefreshFilterState(ByVal sender As Object, ByVal e As CancelEventArgs)
        SetRowCellValue3(DetailGridView, 0, "", OrderDateEdit.Text)
        SetEditValue(DueDateEdit, OrderDateEdit.EditValue)
        SetEditValue(DateEditor, OrderDateEdit.EditValue)
        SetEditValue(DocumentDateEdit, OrderDateEdit.EditValue)
        SetEditValue(EndDateEdit, OrderDateEdit.EditValue)
    End Sub

    ''' <summary>
    ''' Reacts only to button index 2. Any open lookup form is closed, the lookup flags are set, and
    ''' the form is prefilled with _dateFormat and shown. After that the customer editor is rebuilt
    ''' for the current company and its value is taken from a company-scoped scalar query.
    ''' </summary>
    Private Sub HandleFirstButtonPressed(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)
        If GetButtonIndex(GetButtonPressed(e)) = 2 Then
            CloseFormWindow(My.Forms.CodeLookupForm)
            AppSettings.IsLookupActive = True
            AppSettings.LookupSource = ""
            My.Forms.CodeLookupForm.CodeTextBox.Text = _dateFormat
            ShowFormDialog(My.Forms.CodeLookupForm)
            FocusControl(My.Forms.CodeLookupForm.DescriptionTextBox)
            ConfigureSupplierLookUp(CustomerEdit, "" & CStr(AppSettings.CompanyId) & "", "")
            _sqlText = "" & CStr(AppSettings.CompanyId)
            SetEditValue(CustomerEdit, _command.GetScalar(_sqlText))
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as the first button handler, but it prefills _currencyCode and refreshes the
    ''' category editor.
    ''' </summary>
    Private Sub HandleSecondButtonPressed(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)
        If GetButtonIndex(GetButtonPressed(e)) = 2 Then
            CloseFormWindow(My.Forms.CodeLookupForm)
            AppSettings.IsLookupActive = True
            AppSettings.LookupSource = ""
            My.Forms.CodeLookupForm.CodeTextBox.Text = _currencyCode
            ShowFormDialog(My.Forms.CodeLookupForm)
            FocusControl(My.Forms.CodeLookupForm.DescriptionTextBox)
            ConfigureSupplierLookUp(CategoryEdit, "" & CStr(AppSettings.CompanyId) & "", "")
            _sqlText = "" & CStr(AppSettings.CompanyId)
            SetEditValue(CategoryEdit, _command.GetScalar(_sqlText))
        End If
    End Sub

    ''' <summary>
    ''' Reacts to button index 1. It uses LabelSetB with _reference, and the product lookup it
    ''' rebuilds gets no company argument, although the value query afterwards is still
    ''' company-scoped.
    ''' </summary>
    Private Sub HandleThirdButtonPressed(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)
        If GetButtonIndex(GetButtonPressed(e)) = 1 Then
            CloseFormWindow(My.Forms.LabelSetB)
            AppSettings.IsLookupActive = True
            AppSettings.LookupSource = ""
            My.Forms.LabelSetB.CodeTextBox.Text = _reference
            ShowFormDialog(My.Forms.LabelSetB)
            FocusControl(My.Forms.LabelSetB.DescriptionTextBox)
            ConfigureProductLookUp(CategoryLookUp, "", "")
            _sqlText = "" & CStr(AppSettings.CompanyId)
            SetEditValue(CategoryLookUp, _command.GetScalar(_sqlText))
        End If
    End Sub

    ''' <summary>
    ''' F5 reloads only the list of the combo that raised the key. Select Case True takes the first
    ''' Case whose sender test holds. Other keys and other senders do nothing.
    ''' </summary>
    Private Sub HandleRefreshKey(ByVal sender As Object, ByVal e As KeyEventArgs)
        If GetKeyCode(e) = Keys.F5 Then
            Select Case True
                Case sender Is PaymentMethodBox
                    LoadPageFilter()
                Case sender Is GroupOneCombo
                    LoadStatusFilter()
                Case sender Is GroupTwoCombo
                    LoadPriorityFilter()
                Case sender Is GroupThreeCombo
                    LoadTypeFilter()
                Case sender Is CountryCombo
                    LoadInvoiceFilter()
                Case sender Is RoleCombo
                    LoadOrderFilter()
                Case sender Is CurrencyCombo
                    LoadCustomerFilter()
                Case sender Is StateCombo
                    LoadRegionFilter("")
                Case sender Is TerritoryCombo
                    LoadRegionDetailFilter("")
                Case sender Is LanguageCombo
                    LoadCategoryFilter("")
            End Select
        End If
    End Sub

    Private Sub IgnoreEvent(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub IgnoreKeyEvent(ByVal sender As Object, ByVal e As KeyEventArgs)
    End Sub

    ''' <summary>
    ''' The sender is wrapped in an ActiveEditorPopup, and ShowActiveEditorPopup is queued on the
    ''' view's grid control rather than called during this event. If the sender is not a GridView,
    ''' TryCast leaves TargetView as Nothing.
    ''' </summary>
    Private Sub DeferGridRefresh(ByVal sender As Object, ByVal e As EventArgs)
        Dim popup As New ActiveEditorPopup()
        popup.TargetView = TryCast(sender, GridView)
        BeginInvokeControl(GetGridControl(popup.TargetView), New MethodInvoker(AddressOf popup.ShowActiveEditorPopup))
    End Sub

    ''' <summary>
    ''' In the matching form mode, the price, name and code come from ResultCodeBox. A customer
    ''' value of 0 uses the number Val reads, so "00042" becomes "42". Any other customer keeps the
    ''' text starting at length minus five, the width the padding produces.
    ''' </summary>
    Private Sub RefreshEditFields(ByVal sender As Object, ByVal e As CancelEventArgs)
        If AppSettings.FormMode = "" Then
            If CustomerEdit.EditValue = 0 Then
                PriceTextBox.Text = CStr(Val(ResultCodeBox.Text))
                _selectedName = ResultCodeBox.Text
                CodeTextBox.Text = CStr(Val(ResultCodeBox.Text))
            Else
                PriceTextBox.Text = GetSubstringFrom(ResultCodeBox.Text, GetStringLength(ResultCodeBox.Text) - 5)
                _selectedName = GetSubstringFrom(ResultCodeBox.Text, GetStringLength(ResultCodeBox.Text) - 5)
                CodeTextBox.Text = GetSubstringFrom(ResultCodeBox.Text, GetStringLength(ResultCodeBox.Text) - 5)
            End If
        End If
        ' The duplicate check runs in every mode, but only when the code reads as a nonzero
        ' number.
        If Val(ResultCodeBox.Text) <> 0 AndAlso HasDuplicateCode() Then
            ShowMessageBox("", MsgBoxStyle.Critical, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' When the focused row's cell matches, the user is informed. Otherwise a fresh DateLookupForm
    ''' is created and shown each time.
    ''' </summary>
    Private Sub OpenNewItemForm(ByVal sender As Object, ByVal e As EventArgs)
        If ItemGridView.GetFocusedRowCellValue("") = "" Then
            ShowMessageBox("", MsgBoxStyle.Information, Nothing)
        Else
            ShowFormDialog(New DateLookupForm())
        End If
    End Sub

    ''' <summary>
    ''' Reloads the item grid with the given filter and mode 0.
    ''' </summary>
    Private Sub ResetFilter(ByVal sender As Object, ByVal e As EventArgs)
        SaveRecord("", 0)
    End Sub

    Private Sub IgnoreRowStyle(ByVal sender As Object, ByVal e As RowStyleEventArgs)
    End Sub

    ''' <summary>
    ''' The prompt is prefilled with the focused column's field name. An empty reply leaves the
    ''' caption as it was.
    ''' </summary>
    Private Sub ApplyColumnCaption(ByVal sender As Object, ByVal e As EventArgs)
        Dim newCaption As String = InputBoxText("", "", GetFieldName(GetFocusedColumn(DetailGridView)), -1, -1)
        If newCaption <> "" Then GetFocusedColumn(DetailGridView).Caption = newCaption
    End Sub

    Private Sub RefreshDataBinding(ByVal sender As Object, ByVal e As EventArgs)
        ' The amount column is focused first, so the keystrokes SendKeys sends arrive after focus
        ' has moved there.
        SetFocusedColumn(DetailGridView, _columnAmount)
        SendKeys.Send("")
    End Sub

    Private Sub IgnoreRowIndicatorDraw(ByVal sender As Object, ByVal e As RowIndicatorCustomDrawEventArgs)
    End Sub

    Private Sub DeleteSelectedRow(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Requires both the Delete key and a Yes answer. All three commands read the focused audit
        ' row before the grids are rebuilt, so the same row keys feed every statement.
        If GetKeyCode(e) = Keys.Delete AndAlso ShowMessageBox("", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            _sqlText = "" & CStr(Val(_viewAudit.GetFocusedRowCellValue(""))) & "" & CStr(Val(_viewAudit.GetFocusedRowCellValue(""))) & "" & CStr(Val(AmountLabel.Text))
            _command.ExecuteCommand(_sqlText)
            _sqlText = "" & CStr(Val(AmountLabel.Text)) & "" & _viewAudit.GetFocusedRowCellValue("")
            _command.ExecuteCommand(_sqlText)
            _sqlText = "" & CStr(Val(AmountLabel.Text)) & "" & _viewAudit.GetFocusedRowCellValue("")
            _command.ExecuteCommand(_sqlText)
            ' The audit grid is rebuilt, and the item grid is reloaded with mode 0, only after all
            ' three commands have run.
            ConfigureFirstGrid()
            SaveRecord("", 0)
        End If
    End Sub

    Private Sub DeleteSecondRow(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Same delete sequence as for the audit view, using the log view's focused row and then
        ' rebuilding the second grid.
        If GetKeyCode(e) = Keys.Delete AndAlso ShowMessageBox("", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            _sqlText = "" & CStr(Val(_viewLog.GetFocusedRowCellValue(""))) & "" & CStr(Val(_viewLog.GetFocusedRowCellValue(""))) & "" & CStr(Val(AmountLabel.Text))
            _command.ExecuteCommand(_sqlText)
            _sqlText = "" & CStr(Val(AmountLabel.Text)) & "" & _viewLog.GetFocusedRowCellValue("")
            _command.ExecuteCommand(_sqlText)
            _sqlText = "" & CStr(Val(AmountLabel.Text)) & "" & _viewLog.GetFocusedRowCellValue("")
            _command.ExecuteCommand(_sqlText)
            ConfigureSecondGrid()
            SaveRecord("", 0)
        End If
    End Sub

End Class

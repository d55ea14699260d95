' Connects lookup editors and a detail grid to database queries. When the category lookup is
' validated, its value drives which dependent lookups are rebuilt, which grid layout is applied
' and which scalar results are written into the focused grid row. F2 and F5 on single editors
' check typed text or rebuild a lookup's data before its popup opens. For search lookups, the
' popup's inner search box is found and given an Enter handler, and a chosen row is copied into
' the detail grid. The fields _sqlText, _command, _searchCustomer and _currentRecordIndex carry
' state between these handlers.
Imports System.ComponentModel
Imports DevExpress.Utils.Win
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraGrid.Editors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout

Partial Public Class ReportForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes CancelEventArgs but never sets Cancel, so it never keeps focus in the editor. The
    ''' dependent lookups are rebuilt first, then the grid is either filled or reconfigured, and
    ''' last the contract value may be filled in.
    ''' </summary>
    Private Sub HandleLookUpChanged(sender As Object, e As CancelEventArgs)
        ' A category value that is not greater than zero skips only this block; the grid step and
        ' the contract step below still run.
        If IsGreaterConditional(GetEditValue(CategoryLookUp), 0, False) Then
            ' The category value goes to a number and back to text before it is joined into the
            ' lookup's query, so only its numeric form reaches the query.
            ConfigureSupplierLookUp(RegionEdit, JoinThree("", NumberToText(ValueToNumber(GetObjectValue(GetEditValue(CategoryLookUp)))), ""), "")
            ' Selecting an item right after rebinding gives RegionEdit a current value, which the
            ' branches below then copy into CustomerLookUp.
            SetItemIndex(RegionEdit, 1)
            Dim itemMode As Object = GetLookUpColumnValue(CategoryLookUp, "")
            ' Only the first matching branch runs: the first makes CustomerLookUp follow
            ' RegionEdit and drops it from the tab order, the second rebuilds it with no category
            ' filter and keeps it tabbable. If neither matches, CustomerLookUp is left as it was.
            If ObjectsEqual(itemMode, "", False) Then
                ConfigureSupplierLookUp(CustomerLookUp, JoinThree("", NumberToText(ValueToNumber(GetObjectValue(GetEditValue(CategoryLookUp)))), ""), "")
                SetEditValue(CustomerLookUp, GetObjectValue(GetEditValue(RegionEdit)))
                SetEditTabStop(CustomerLookUp, False)
            ElseIf ObjectsEqual(itemMode, "", False) Then
                ConfigureSupplierLookUp(CustomerLookUp, "", "")
                SetEditValue(CustomerLookUp, GetObjectValue(GetEditValue(RegionEdit)))
                SetEditTabStop(CustomerLookUp, True)
            End If
            If ObjectsEqual(GetLookUpColumnValue(CategoryLookUp, ""), "", False) Then
                AppSettings.ApplyGridLayout(DetailGridView, "")
            Else
                AppSettings.ApplyGridLayout(DetailGridView, "")
            End If
        End If
        ' This test does not depend on the category value having passed the check above.
        If ObjectsEqual(GetLookUpColumnValue(CategoryLookUp, ""), "", False) Then
            ConfigureSupplierLookUp(CustomerLookUp, JoinThree("", NumberToText(ValueToNumber(GetObjectValue(GetEditValue(CategoryLookUp)))), ""), "")
            SetItemIndex(CustomerLookUp, 1)
            ' _sqlText is a shared field, so each query overwrites the last one; its scalar result
            ' goes straight into the focused detail row.
            _sqlText = JoinThree("", NumberToText(ValueToNumber(GetObjectValue(GetEditValue(CategoryLookUp)))), "")
            SetFocusedCellValue(DetailGridView, "", GetObjectValue(_command.ExecuteScalar(_sqlText)))
            ' The current time is formatted with the given format string before it is stored.
            DetailGridView.SetFocusedRowCellValue("", DateTime.Now.ToString(""))
            ' The grid data is built only after the focused row has been written, so both builders
            ' see the new cell values.
            BuildDetailGridData()
            BuildPageGridData()
        Else
            ConfigureDetailGrid()
            ConfigurePageGrid()
        End If
        ' Val returns 0 for text that does not start with a number, so such a contract value is
        ' also replaced. The fill happens only when _currentRecordIndex is 1.
        If Val(ContractEdit.EditValue) = 0 And _currentRecordIndex = 1 Then
            ' Val keeps just the leading number of the category value: "12abc" gives 12, and "abc"
            ' gives 0.
            _sqlText = "" & CStr(Val(CategoryLookUp.EditValue)) & ""
            ContractEdit.EditValue = _command.ExecuteScalar(_sqlText)
        End If
    End Sub

    ''' <summary>
    ''' Only F2 and F5 are handled. The event is never marked handled, and keys from editors not
    ''' listed below do nothing.
    ''' </summary>
    Private Sub HandleKeyDown(sender As Object, e As KeyEventArgs)
        Select Case GetKeyCode(e)
            Case Keys.F2
                ' Select Case True runs the first case whose identity test matches the sender.
                Select Case True
                    Case sender Is CurrencyLookup
                        ' The sender's member is read by late binding. There are three outcomes:
                        ' text equal to the compared value only shows a message; text not found by
                        ' AppSettings.ValueExists is logged, both lookups are rebuilt and the
                        ' sender's popup opens so a valid entry can be picked; found text shows a
                        ' message.
                        If CompareText(TrimText(ObjectToText(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing))), "", False) = 0 Then
                            ShowMessageBox(ConcatObjects("", LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing)), MsgBoxStyle.Information, Nothing)
                        ElseIf Not AppSettings.ValueExists(ObjectToText(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing)), TrimText(ObjectToText(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing)))) Then
                            LogQueryError(ObjectToText(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing)), TrimText(ObjectToText(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing))))
                            ShowMessageBox(ConcatObjects(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing), ""), MsgBoxStyle.Information, Nothing)
                            ' Both the currency and the code lookups are rebuilt, not only the
                            ' sender, before its popup is shown.
                            ConfigureSimpleLookUp(CurrencyLookup, "", "")
                            ConfigureSimpleLookUp(CodeEdit, "", "")
                            ShowPopup(CurrencyLookup)
                        Else
                            ShowMessageBox(ConcatObjects(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing), ""), MsgBoxStyle.Information, Nothing)
                        End If
                    ' Same three-way check as for CurrencyLookup; only the popup that opens
                    ' differs.
                    Case sender Is CodeEdit
                        If CompareText(TrimText(ObjectToText(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing))), "", False) = 0 Then
                            ShowMessageBox(ConcatObjects("", LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing)), MsgBoxStyle.Information, Nothing)
                        ElseIf Not AppSettings.ValueExists(ObjectToText(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing)), TrimText(ObjectToText(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing)))) Then
                            LogQueryError(ObjectToText(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing)), TrimText(ObjectToText(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing))))
                            ShowMessageBox(ConcatObjects(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing), ""), MsgBoxStyle.Information, Nothing)
                            ConfigureSimpleLookUp(CurrencyLookup, "", "")
                            ConfigureSimpleLookUp(CodeEdit, "", "")
                            ShowPopup(CodeEdit)
                        Else
                            ShowMessageBox(ConcatObjects(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing), ""), MsgBoxStyle.Information, Nothing)
                        End If
                End Select
            ' Each editor's data source is rebuilt before its popup opens, so the list reflects
            ' the database at the moment of the key press. Most queries are limited by
            ' AppSettings.CompanyId.
            Case Keys.F5
                Select Case True
                    Case sender Is CompanyLookUp
                        ConfigureSimpleLookUp(CompanyLookUp, "", "")
                        ShowPopup(CompanyLookUp)
                    Case sender Is BranchLookup
                        BindLookUp(BranchLookup, JoinThree("", IntToText(AppSettings.CompanyId), ""), "")
                        ShowPopup(BranchLookup)
                    Case sender Is ContractEdit
                        ConfigureCustomerLookUp(ContractEdit, JoinThree("", IntToText(AppSettings.CompanyId), ""), "")
                        ShowPopup(ContractEdit)
                    Case sender Is CategoryLookUp
                        ConfigureProductLookUp(CategoryLookUp, "", "")
                        ShowPopup(CategoryLookUp)
                    Case sender Is CurrencyLookup
                        ConfigureSimpleLookUp(CurrencyLookup, "", "")
                        ShowPopup(CurrencyLookup)
                    Case sender Is CodeEdit
                        ConfigureSimpleLookUp(CodeEdit, "", "")
                        ShowPopup(CodeEdit)
                    Case sender Is PeriodLookUp
                        ConfigureSupplierLookUp(PeriodLookUp, JoinThree("", IntToText(AppSettings.CompanyId), ""), "")
                        ShowPopup(PeriodLookUp)
                    Case sender Is CustomerEdit
                        ConfigureSupplierLookUp(CustomerEdit, JoinThree("", IntToText(AppSettings.CompanyId), ""), "")
                        ShowPopup(CustomerEdit)
                    Case sender Is CategoryEdit
                        ConfigureSupplierLookUp(CategoryEdit, JoinThree("", IntToText(AppSettings.CompanyId), ""), "")
                        ShowPopup(CategoryEdit)
                    Case sender Is CustomerLookUp
                        ConfigureSupplierLookUp(CustomerLookUp, JoinThree("", IntToText(AppSettings.CompanyId), ""), "")
                        ShowPopup(CustomerLookUp)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Has three independent blocks, each gated by an option setting upper-cased before comparison.
    ''' Each block writes one scalar into the focused detail row, and Cancel is never set.
    ''' </summary>
    Private Sub RefreshGridColumns(sender As Object, e As CancelEventArgs)
        ' The first block also needs a period value above zero, non-blank code text and the first
        ' record. The inner And evaluates all three terms.
        If CompareText(ToUpperText(AppSettings.RateOption), "", False) = 0 AndAlso (ValueToNumber(GetObjectValue(GetEditValue(PeriodLookUp))) > 0 And CompareText(TrimText(GetControlText(CodeEdit)), "", False) <> 0 And _currentRecordIndex = 1) Then
            ' Single quotes in the code are doubled before being placed in the query text, so
            ' O'Brien becomes O''Brien and the quote stays inside the string literal.
            _sqlText = ConcatStrings(New String() {"", NumberToText(ValueToNumber(GetObjectValue(GetEditValue(PeriodLookUp)))), "", Replace(TrimText(GetControlText(CodeEdit)), "'", "''"), ""})
            SetFocusedCellValue(DetailGridView, "", GetObjectValue(_command.ExecuteScalar(_sqlText)))
            ' A second value is queried only when the tax text parses to zero.
            If ParseNumber(GetControlText(TaxTextBox)) = 0 Then
                _sqlText = JoinThree("", Replace(TrimText(GetControlText(CodeEdit)), "'", "''"), "")
                SetFocusedCellValue(DetailGridView, "", GetObjectValue(_command.ExecuteScalar(_sqlText)))
            End If
        End If
        If CompareText(ToUpperText(AppSettings.StockOption), "", False) = 0 Then
            _sqlText = ConcatStrings(New String() {"", NumberToText(ValueToNumber(GetObjectValue(GetEditValue(CustomerLookUp)))), "", Replace(TrimText(GetControlText(CurrencyLookup)), "'", "''"), "", Replace(TrimText(GetControlText(CodeEdit)), "'", "''"), ""})
            ' Unlike the first block, the result is converted to a number before it is written.
            SetFocusedCellValue(DetailGridView, "", ValueToNumber(GetObjectValue(_command.ExecuteScalar(_sqlText))))
        End If
        If CompareText(ToUpperText(AppSettings.BalanceOption), "", False) = 0 Then
            _sqlText = ConcatStrings(New String() {"", NumberToText(ValueToNumber(GetObjectValue(GetEditValue(PeriodLookUp)))), "", Replace(TrimText(GetControlText(CurrencyLookup)), "'", "''"), "", Replace(TrimText(GetControlText(CodeEdit)), "'", "''"), ""})
            SetFocusedCellValue(DetailGridView, "", ValueToNumber(GetObjectValue(_command.ExecuteScalar(_sqlText))))
        End If
    End Sub

    ''' <summary>
    ''' First sets one member of the sender to True. When another member equals -1 and a nested
    ''' member is greater than 0, that member is reset to 0.
    ''' </summary>
    Private Sub HandleActivated(sender As Object, e As EventArgs)
        LateSetMember(sender, Nothing, "", New Object() {True}, Nothing, Nothing)
        If ObjectToBoolean(AndObjects(CompareObjectsEqual(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing), -1, False), CompareGreater(LateGetMember(LateGetMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing), Nothing, "", New Object() {}, Nothing, Nothing, Nothing), 0, False))) Then
            LateSetMember(sender, Nothing, "", New Object() {0}, Nothing, Nothing)
        End If
    End Sub

    Private Sub HandleDeactivated(sender As Object, e As EventArgs)
        LateCallMember(sender, Nothing, "", New Object() {}, Nothing, Nothing, Nothing, True)
    End Sub

    ''' <summary>
    ''' Searches only the popup form's direct children for a SearchEditLookUpPopup, then that
    ''' popup's children for a LayoutControl. It returns the named control from the first layout
    ''' found, which is Nothing if that control is not a TextEdit, and it returns Nothing when no
    ''' layout is found.
    ''' </summary>
    Private Function FindSearchTextEdit(popupForm As PopupBaseForm) As TextEdit
        For Each item As Object In GetControls(popupForm)
            Dim searchPopup As SearchEditLookUpPopup = TryCast(GetObjectValue(item), SearchEditLookUpPopup)
            If searchPopup IsNot Nothing Then
                For Each child As Object In GetControls(searchPopup)
                    Dim layout As LayoutControl = TryCast(GetObjectValue(child), LayoutControl)
                    If layout IsNot Nothing Then
                        Return TryCast(GetControlByName(layout, ""), TextEdit)
                    End If
                Next
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Enter on an empty search box just closes the popup. With text, the user is offered a
    ''' new-record dialog only when the lookup view has no data rows, and No is the default button.
    ''' In either case the first row is focused and the popup closes. Other keys are ignored.
    ''' </summary>
    Private Sub HandleSearchKeyDown(sender As Object, e As KeyEventArgs)
        If GetKeyCode(e) = Keys.Return AndAlso CompareText(GetControlText(TryCast(sender, TextEdit)), String.Empty, False) = 0 Then
            ClosePopup(_searchCustomer)
        End If
        If GetKeyCode(e) = Keys.Return AndAlso CompareText(GetControlText(TryCast(sender, TextEdit)), String.Empty, False) <> 0 Then
            If GetDataRowCount(GetGridLookUpView(GetSearchLookUpProperties(_searchCustomer))) < 1 AndAlso ShowMessage(JoinThree("", GetControlText(TryCast(sender, TextEdit)), ""), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                ' FormKey is set before the dialog is built because its constructor receives it.
                AppSettings.FormKey = ""
                ShowFormDialog(New PageEditorForm2(AppSettings.FormKey, GetControlText(TryCast(sender, TextEdit))))
                ' The lookup is reloaded after the modal dialog returns, so any record saved there
                ' can appear.
                LoadSearchLookUpByCode()
            End If
            SetFocusedRowHandle(GetGridLookUpView(GetSearchLookUpProperties(_searchCustomer)), 0)
            ClosePopup(_searchCustomer)
        End If
    End Sub

    ''' <summary>
    ''' Stores the sender in _searchCustomer for HandleSearchKeyDown to close later, and keeps the
    ''' focused detail cell in _defaultValue.
    ''' </summary>
    Private Sub AttachSearchKeyHandler(sender As Object, e As EventArgs)
        _searchCustomer = TryCast(sender, SearchLookUpEdit)
        _defaultValue = GetObjectValue(GetRowCellValueAt(DetailGridView, GetFocusedRowHandle(DetailGridView), ""))
        Dim popupForm As PopupBaseForm = TryCast(GetPopupWindow(TryCast(sender, IPopupControl)), PopupBaseForm)
        Dim searchTextEdit As TextEdit = FindSearchTextEdit(popupForm)
        If searchTextEdit IsNot Nothing Then
            ' Removing before adding keeps one handler on the search box when the popup is opened
            ' many times; removing a handler that was never added does nothing.
            RemoveHandler searchTextEdit.KeyDown, AddressOf HandleSearchKeyDown
            AddKeyDownHandler(searchTextEdit, New KeyEventHandler(AddressOf HandleSearchKeyDown))
        End If
    End Sub

    Private Sub HandleSearchValueChanged(sender As Object, e As EventArgs)
        ' Any exception is reported to the user. If the second write fails after the first one
        ' succeeded, the first column keeps its new value.
        Try
            ' Both columns are read from the popup's focused row before either one is written into
            ' the detail grid's focused row. _lastValue keeps the first value after the method
            ' ends.
            Dim searchEdit As SearchLookUpEdit = TryCast(sender, SearchLookUpEdit)
            _lastValue = GetObjectValue(GetFocusedCellValue(GetGridLookUpView(GetSearchLookUpProperties(searchEdit)), ""))
            Dim secondValue As Object = GetObjectValue(GetFocusedCellValue(GetGridLookUpView(GetSearchLookUpProperties(searchEdit)), ""))
            SetRowCellValue3(DetailGridView, GetFocusedRowHandle(DetailGridView), "", GetObjectValue(_lastValue))
            SetRowCellValue3(DetailGridView, GetFocusedRowHandle(DetailGridView), "", GetObjectValue(secondValue))
            ' SendKeys.Send posts the given keys to the active window after both cells are
            ' written.
            SendKeys.Send("")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class

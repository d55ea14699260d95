Imports DevExpress.XtraEditors
Imports DevExpress.Data

Partial Public Class AccountsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set once in InitializeForm through CountByCode, in the same way as _customerId, _branchId
    ''' and _regionId.
    ''' </summary>
    Private _partnerId As Integer

    ''' <summary>
    ''' Totals for the loaded entry. LoadSummary sets them from the history table, but only when
    ''' that table has rows. ResetForm sets them back to 0. Of these, only _totalAmount is used in
    ''' the balance that LoadSummary writes to BalanceBox.
    ''' </summary>
    Private _totalAmount As Double
    Private _feeAmount As Double
    Private _expenseAmount As Double
    Private _advanceAmount As Double
    Private _refundAmount As Double
    Private _otherAmount As Double

    Friend ResetButton As New Button
    Friend TaxCodeBox As New TextBox
    Friend RemarksBox As New TextBox
    Friend ReferenceBox As New TextBox
    Friend WarehouseLookUp As New LookUpEdit
    Friend DescriptionBox As New TextBox

    ''' <summary>
    ''' Runs two commands one after the other. Each is built from the numeric value of IdLabel
    ''' followed by one id: _branchId for the first command and _regionId for the second. Val turns
    ''' an empty or non-numeric IdLabel into 0, so both commands then carry 0 as the id part.
    ''' </summary>
    Public Sub BuildSaveQueries()
        _sql = "" & CStr(Val(IdLabel.Text)) & "" & CStr(_branchId)
        _dataAccess.ExecuteCommand(_sql)
        _sql = "" & CStr(Val(IdLabel.Text)) & "" & CStr(_regionId)
        _dataAccess.ExecuteCommand(_sql)
    End Sub

    ''' <summary>
    ''' Fills a new DataSet from query and binds its first table to lookUp. PopulateColumns then
    ''' creates one lookup column per field. The hide, caption and width settings after it index
    ''' those generated columns, so they must come after PopulateColumns. The caption argument
    ''' labels one column, and the popup is 600 wide.
    ''' </summary>
    Public Sub ConfigureCustomerLookup(ByVal lookUp As LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim data As DataSet = New DataSet
        ' _sql is shared form state, so whatever query text it held before is replaced here.
        _sql = query
        _dataAccess.FillDataSet(_sql, data)
        lookUp.Properties.DataSource = data.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.Columns("").Caption = ""
        lookUp.Properties.Columns("").Width = 180
        lookUp.Properties.PopupWidth = 600
    End Sub

    ''' <summary>
    ''' Same bind-then-populate sequence, with one hidden column, the caption on a 300-wide column
    ''' and a 400-wide popup. InitializeForm uses it for CategoryLookUp2 and CurrencyLookUp.
    ''' LoadSelectedEntry calls it again to rebind CategoryLookUp2 from a different query.
    ''' </summary>
    Public Sub ConfigureBranchLookup(ByVal lookUp As LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim data As DataSet = New DataSet
        _sql = query
        _dataAccess.FillDataSet(_sql, data)
        lookUp.Properties.DataSource = data.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.Columns("").Width = 300
        lookUp.Properties.PopupWidth = 400
    End Sub

    ''' <summary>
    ''' Same binding steps, with two hidden columns and a 1000-wide popup. The caption argument is
    ''' the second of the three caption assignments.
    ''' </summary>
    Public Sub ConfigureWarehouseLookup(ByVal lookUp As LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim data As DataSet = New DataSet
        _sql = query
        _dataAccess.FillDataSet(_sql, data)
        lookUp.Properties.DataSource = data.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.PopupWidth = 1000
        lookUp.Properties.Columns("").Caption = ""
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.Columns("").Caption = ""
    End Sub

    ''' <summary>
    ''' Same binding steps, with one hidden column and a 300-wide popup. InitializeForm binds
    ''' AccountLookUp through it before setting that lookup's value to the current user.
    ''' </summary>
    Public Sub ConfigureAccountLookup(ByVal lookUp As LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim data As DataSet = New DataSet
        _sql = query
        _dataAccess.FillDataSet(_sql, data)
        lookUp.Properties.DataSource = data.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.PopupWidth = 300
        lookUp.Properties.Columns("").Caption = ""
        lookUp.Properties.Columns("").Caption = ""
    End Sub

    ''' <summary>
    ''' The simplest variant: no columns are hidden, the caption argument goes on one column and the
    ''' popup is 300 wide.
    ''' </summary>
    Public Sub ConfigureStoreLookup(ByVal lookUp As LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim data As DataSet = New DataSet
        _sql = query
        _dataAccess.FillDataSet(_sql, data)
        lookUp.Properties.DataSource = data.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.PopupWidth = 300
    End Sub

    ''' <summary>
    ''' Puts the form into browse state. It loads the date range and combos, looks up the ids, binds
    ''' every lookup, then loads the main list with AppSettings.DefaultFilter and configures its
    ''' grid view.
    ''' </summary>
    Public Sub InitializeForm()
        FromDatePicker.Value = AppSettings.FromDate
        ToDatePicker.Value = AppSettings.ToDate
        LoadStatusCombo()
        LoadTypeCombo()
        LoadFieldCombo("")
        ' _branchId and _regionId are read later by BuildSaveQueries, and SaveDocument passes
        ' _branchId to PostJournalEntries as the office id.
        _customerId = CountByCode("")
        _partnerId = CountByCode("")
        _branchId = CountByCode("")
        _regionId = CountByCode("")
        ' Browse state: only New and Close are active, the main grid is usable, and the detail
        ' area and all three tabs are disabled.
        NewButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        PrintButton.Enabled = False
        ResetButton.Enabled = False
        CloseButton.Enabled = True
        MainGrid.Enabled = True
        DetailsGroupBox.Enabled = False
        HistoryTab.Enabled = False
        DetailsTab.Enabled = False
        SummaryTab.Enabled = False
        ConfigureStoreLookup(BranchLookup, "", "")
        ConfigureWarehouseLookup(WarehouseLookUp, "", "")
        ConfigureCustomerLookup(CategoryLookUp, "", "")
        ConfigureBranchLookup(CategoryLookUp2, "" & CStr(AppSettings.CompanyId) & "", "")
        ConfigureBranchLookup(CurrencyLookUp, "" & CStr(AppSettings.CompanyId) & "", "")
        ConfigureAccountLookup(AccountLookUp, "", "")
        ' This is set only after ConfigureAccountLookup has bound the lookup's data source.
        AccountLookUp.EditValue = AppSettings.CurrentUserId
        RunReport(AppSettings.DefaultFilter, 0)
        ConfigureReportGridView()
    End Sub

    ''' <summary>
    ''' Switches to new-entry mode (_mode 1). The main grid is locked and the detail area opened.
    ''' The history table schema is rebuilt, and the defaults and the count for the new entry are
    ''' filled in.
    ''' </summary>
    Public Sub StartNewEntry()
        DetailsGroupBox.Enabled = True
        MainGrid.Enabled = False
        NewButton.Enabled = False
        EditButton.Enabled = False
        SaveButton.Enabled = True
        PrintButton.Enabled = False
        ResetButton.Enabled = True
        CloseButton.Enabled = True
        _mode = 1
        ' MaxDate is the current moment, so a future date cannot be picked. This picker's value is
        ' what SaveDocument sends as @ngay.
        BirthDatePicker.MaxDate = DateTime.Now
        BuildTableSchema()
        HistoryTab.Enabled = True
        DetailsTab.Enabled = False
        SummaryTab.Enabled = False
        CategoryLookUp2.EditValue = 1
        WarehouseLookUp.EditValue = 0
        MainTabs.SelectedTab = HistoryTab
        BranchLookup.Text = AppSettings.BranchCode
        ' The count query combines the branch code passed through QuoteText, the AppSettings date
        ' range in AppSettings.DateFormat, and the company id. Its scalar result goes into
        ' CountBox, which SaveDocument later sends as @ms_pb.
        _sql = "" & QuoteText(BranchLookup.Text) & "" & Format(AppSettings.FromDate, AppSettings.DateFormat) & "" & Format(AppSettings.ToDate, AppSettings.DateFormat) & "" & CStr(AppSettings.CompanyId) & ""
        CountBox.Text = CStr(_dataAccess.ExecuteScalar(_sql))
        AppSettings.FormatGridView(HistoryGridView, "")
    End Sub

    ''' <summary>
    ''' Opens the same controls as StartNewEntry but sets _mode to 0. It does not rebuild the schema
    ''' or fill defaults, so the fields keep the values already loaded.
    ''' </summary>
    Public Sub EndEntry()
        DetailsGroupBox.Enabled = True
        MainGrid.Enabled = False
        NewButton.Enabled = False
        EditButton.Enabled = False
        SaveButton.Enabled = True
        PrintButton.Enabled = False
        ResetButton.Enabled = True
        CloseButton.Enabled = True
        HistoryTab.Enabled = True
        DetailsTab.Enabled = False
        SummaryTab.Enabled = False
        BirthDatePicker.Focus()
        _mode = 0
    End Sub

    ''' <summary>
    ''' Returns to browse state. It clears every entry box, zeroes the totals, puts the branch back
    ''' to AppSettings.BranchCode and unbinds the history grid. Unlike InitializeForm, it leaves
    ''' ResetButton enabled.
    ''' </summary>
    Public Sub ResetForm()
        DetailsGroupBox.Enabled = False
        MainGrid.Enabled = True
        NewButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        PrintButton.Enabled = False
        ResetButton.Enabled = True
        CloseButton.Enabled = True
        NewButton.Focus()
        IdLabel.Text = ""
        CountBox.Clear()
        CategoryLabel.Text = ""
        DepositBox.Clear()
        PhoneBox.Clear()
        CodeBox.Clear()
        AddressBox.Clear()
        CustomerNameBox.Clear()
        TaxCodeBox.Clear()
        EmailBox.Clear()
        PaidBox.Clear()
        ContactBox.Clear()
        FaxBox.Clear()
        DiscountBox.Clear()
        RemarksBox.Clear()
        HistoryStatusTextBox.Clear()
        BalanceBox.Clear()
        ReferenceBox.Clear()
        ' LoadSummary leaves these untouched when it finds no rows. Zeroing them here keeps an
        ' earlier entry's totals out of a balance computed after a reset.
        _grossAmount = 0
        _feeAmount = 0
        _taxAmount = 0
        _refundAmount = 0
        _otherAmount = 0
        _discountAmount = 0
        _expenseAmount = 0
        _advanceAmount = 0
        _paidAmount = 0
        _totalAmount = 0
        _netAmount = 0
        CategoryLookUp2.EditValue = 0
        WarehouseLookUp.EditValue = 0
        BranchLookup.Text = AppSettings.BranchCode
        HistoryTab.Enabled = False
        DetailsTab.Enabled = False
        SummaryTab.Enabled = False
        HistoryGrid.DataSource = Nothing
        MainTabs.SelectedTab = HistoryTab
        ' -1 marks browse state, which lets CloseWithConfirmation close the form without asking.
        _mode = -1
    End Sub

    ''' <summary>
    ''' The main list is reloaded before ResetForm runs, so the grid is current when browse state
    ''' returns.
    ''' </summary>
    Public Sub ReloadDefaults()
        RunReport(AppSettings.DefaultFilter, 0)
        ResetForm()
    End Sub

    ''' <summary>
    ''' The same two steps as ReloadDefaults: report first, then ResetForm.
    ''' </summary>
    Public Sub ReloadDefaultsAndClear()
        RunReport(AppSettings.DefaultFilter, 0)
        ResetForm()
    End Sub

    Public Sub ResetFormState()
        ResetForm()
    End Sub

    ''' <summary>
    ''' In browse state (_mode -1) the form closes at once. In mode 0 or 1 a Yes/No box is shown and
    ''' the form closes only on Yes, so No keeps the entry being edited.
    ''' </summary>
    Public Sub CloseWithConfirmation()
        If _mode = -1 Then
            Me.Close()
            Exit Sub
        End If

        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    Public Sub LoadSelectedEntry()
        ' A negative FocusedRowHandle means no data row is focused, for example when a group row
        ' has focus. Requiring a selected row as well means nothing is loaded unless both hold.
        If MainGridView.FocusedRowHandle < 0 OrElse MainGridView.SelectedRowsCount <= 0 Then Exit Sub

        IdLabel.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
        CountBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
        BranchLookup.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
        BirthDatePicker.Value = CDate(MainGridView.GetFocusedRowCellValue(""))
        CategoryLabel.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
        CategoryLookUp.EditValue = MainGridView.GetFocusedRowCellValue("")
        ' CategoryLookUp2 is rebound here, before its EditValue is assigned from the grid row
        ' below, so that value is matched against rows of the newly chosen source.
        If CategoryLookUp.GetColumnValue("") = "" Then
            ConfigureBranchLookup(CategoryLookUp2, "" & CStr(CDbl(CategoryLookUp.GetColumnValue(""))), "")
            ' Selects the second row. The EditValue assignment from the focused row follows right
            ' after.
            CategoryLookUp2.ItemIndex = 1
        Else
            ConfigureBranchLookup(CategoryLookUp2, "" & CStr(AppSettings.CompanyId) & "", "")
        End If
        CategoryLookUp2.EditValue = MainGridView.GetFocusedRowCellValue("")
        DepositBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
        AddressBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
        CustomerNameBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
        TaxCodeBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
        EmailBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
        CurrencyLookUp.EditValue = MainGridView.GetFocusedRowCellValue("")
        PaidBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
        ContactBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
        FaxBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
        DiscountBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
        RemarksBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
        HistoryStatusTextBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
        ReferenceBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
        WarehouseLookUp.EditValue = MainGridView.GetFocusedRowCellValue("")
        DescriptionBox.Text = CStr(MainGridView.GetFocusedRowCellValue(""))
        ' HistoryTab is always disabled for a loaded entry. Exactly one of DetailsTab and
        ' SummaryTab is enabled and selected, chosen by the same CategoryLookUp column test used
        ' above.
        HistoryTab.Enabled = False
        If CStr(CategoryLookUp.GetColumnValue("")) = "" Then
            DetailsTab.Enabled = False
            MainTabs.SelectedTab = SummaryTab
            SummaryTab.Enabled = True
        Else
            DetailsTab.Enabled = True
            MainTabs.SelectedTab = DetailsTab
            SummaryTab.Enabled = False
        End If
        ' The user role, compared without regard to case, picks LoadSummary or LoadSummary2 to
        ' fill the history data.
        If UCase(AppSettings.UserRole) = "" Then
            LoadSummary()
        Else
            LoadSummary2()
        End If
        ' If the row's owner value is the current user, Delete is disabled. Otherwise a scalar
        ' keyed by the numeric IdLabel decides: a result above 0 disables Delete, and 0 or less
        ' enables it.
        Dim ownerId As Object = MainGridView.GetFocusedRowCellValue("")
        If AppSettings.CurrentUserId <> ownerId Then
            _sql = "" & CStr(Val(IdLabel.Text))
            If _dataAccess.ExecuteScalar(_sql) > 0 Then
                DeleteButton.Enabled = False
            Else
                DeleteButton.Enabled = True
            End If
        Else
            DeleteButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the history table for the entry in IdLabel and binds it to HistoryGrid. It then
    ''' sums the bound rows into the total fields and writes the balance.
    ''' </summary>
    Public Sub LoadSummary()
        Dim data As DataSet = New DataSet
        ' The numeric value of IdLabel appears twice in the query. Val makes an empty label 0.
        _sql = "" & CStr(Val(IdLabel.Text)) & "" & CStr(Val(IdLabel.Text)) & ""
        _dataAccess.FillDataSet(_sql, data)
        BuildTableSchema()
        Dim summaryTable As DataTable

        ' Rows.Add() with no values appends an empty row, and each assignment below fills one
        ' column of that last row, found as Rows.Count - 1. With no source rows, an empty table is
        ' bound.
        For i As Integer = 0 To data.Tables(0).Rows.Count - 1
            GridTable.Rows.Add()
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
            GridTable.Rows(GridTable.Rows.Count - 1)("") = data.Tables(0).Rows(i)("")
        Next

        HistoryGrid.DataSource = GridTable
        ' The grid's DataView is turned into a table, so the totals come from the rows visible
        ' through that view.
        summaryTable = CType(HistoryGridView.DataSource, DataView).ToTable()
        ' Compute over an empty table returns DBNull, which CDbl cannot convert, so this guard
        ' skips the sums. The fields then keep their previous values.
        If summaryTable.Rows.Count > 0 Then
            _grossAmount = CDbl(summaryTable.Compute("", ""))
            _netAmount = CDbl(summaryTable.Compute("", ""))
            _totalAmount = CDbl(summaryTable.Compute("", ""))
            _paidAmount = CDbl(summaryTable.Compute("", ""))
            _discountAmount = CDbl(summaryTable.Compute("", ""))
            _feeAmount = CDbl(summaryTable.Compute("", ""))
            _advanceAmount = CDbl(summaryTable.Compute("", ""))
            _otherAmount = CDbl(summaryTable.Compute("", ""))
            _refundAmount = CDbl(summaryTable.Compute("", ""))
            _expenseAmount = CDbl(summaryTable.Compute("", ""))
            _taxAmount = CDbl(summaryTable.Compute("", ""))
        End If
        ' Balance = total - deposit - paid - discount, with Val giving 0 for empty or non-numeric
        ' boxes. For example, 1000 - 200 - 300 - 50 = 450. PostJournalEntries reads this box when
        ' the entry is saved.
        BalanceBox.Text = Format(_totalAmount - Val(DepositBox.Text) - Val(PaidBox.Text) - Val(DiscountBox.Text), "")
        AppSettings.FormatGridView(HistoryGridView, "")
        ' A Count summary makes this column's footer show the number of rows instead of a sum.
        HistoryGridView.Columns("").SummaryItem.SummaryType = SummaryItemType.Count
        HistoryGridView.Columns("").SummaryItem.DisplayFormat = ""
        ' With auto width off, BestFitColumns sizes each column to its content, and the grid
        ' scrolls sideways instead of squeezing columns to fit.
        HistoryGridView.OptionsView.ColumnAutoWidth = False
        HistoryGridView.BestFitColumns()
    End Sub
End Class

' Sets up the report form's lookup editors, filter combos and detail grid, and moves the form
' between its startup, browse, new-entry and cleared states by enabling or disabling buttons, tabs
' and panels. Each Configure and LoadSearch helper runs a query through the shared _command into a
' new DataSet, binds the first table and then adjusts the columns built from it. Every helper
' overwrites the shared _sqlText field, so after any call it holds the last query run.
' InitializeControls runs the loaders in a fixed order and then applies saved settings.
' ShowNewEntryState fills in defaults and calls BuildGridTable to give the detail grid one blank
' row; ClearInputs sets _currentRecordIndex to -1, and ConfirmAndClose reads that value to decide
' whether to ask before closing.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class ReportForm6
    Inherits Form

#Region "Variable"
#End Region

    ''' <summary>
    ''' Reference-type fields start as Nothing, so these two must point to real controls before
    ''' InitializeControls sets TypeCombo.SelectedValue and before ClearInputs clears CommentBox.
    ''' </summary>
    Friend TypeCombo As ComboBox
    Friend CommentBox As TextBox

#Region "Function"

    ''' <summary>
    ''' Runs _key as query text and binds the first result table. Custcodelen becomes the value
    ''' member, so EditValue holds that column of the chosen row. The query must return Custcodelen
    ''' and Company_Name, because the code below looks those columns up by name.
    ''' </summary>
    Public Sub ConfigureCustomerLookUp(ByVal lookUp As LookUpEdit, ByVal _key As String, ByVal caption As String)

        ' A new DataSet on each call keeps tables from earlier queries out of Tables(0).
        Dim _query As DataSet = New DataSet()
        _sqlText = _key
        _command.FillDataSet(_sqlText, _query)

        lookUp.Properties.DataSource = _query.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = "Custcodelen"
        ' PopulateColumns builds the popup columns from the bound table, so it has to run after
        ' DataSource is set and before any Columns(...) lookup below.
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("Company_Name").Visible = False
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.PopupWidth = 300
    End Sub

    ''' <summary>
    ''' Same flow as the customer lookup, but SwiftCode is the value member and many bank detail
    ''' columns are hidden. The wider 700-pixel popup fits the columns that stay visible.
    ''' </summary>
    Public Sub ConfigureProductLookUp(ByVal lookUp As LookUpEdit, ByVal _key As String, ByVal caption As String)

        Dim _query As DataSet = New DataSet()
        _sqlText = _key
        _command.FillDataSet(_sqlText, _query)

        lookUp.Properties.DataSource = _query.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = "SwiftCode"
        lookUp.Properties.PopulateColumns()
        ' SwiftCode is hidden but is still the value member, so selecting a row still sets
        ' EditValue from it.
        lookUp.Properties.Columns("SwiftCode").Visible = False
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.Columns("").Caption = ""
        lookUp.Properties.PopupWidth = 700
        lookUp.Properties.Columns("Kihieu").Visible = False
        lookUp.Properties.Columns("Bankcode_Long").Visible = False
        lookUp.Properties.Columns("Bankcode_Short").Visible = False
        lookUp.Properties.Columns("dataatmContact").Visible = False
        lookUp.Properties.Columns("Intermediarybank").Visible = False
        lookUp.Properties.Columns("Bankcode").Visible = False
        lookUp.Properties.Columns("Bankadd1").Visible = False
        lookUp.Properties.Columns("Bankadd2").Visible = False
        lookUp.Properties.Columns("BankCity").Visible = False
        lookUp.Properties.Columns("").Visible = False

    End Sub

    ''' <summary>
    ''' Same query-and-bind flow as the other Configure helpers. The caller's caption is applied to
    ''' one column, and Custcodelen is hidden. InitializeControls uses this layout for four separate
    ''' editors.
    ''' </summary>
    Public Sub ConfigureSupplierLookUp(ByVal lookUp As LookUpEdit, ByVal _key As String, ByVal caption As String)

        Dim _query As DataSet = New DataSet()
        _sqlText = _key
        _command.FillDataSet(_sqlText, _query)

        lookUp.Properties.DataSource = _query.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("Custcodelen").Visible = False
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.PopupWidth = 700
        lookUp.Properties.Columns("").Visible = False
        lookUp.Properties.Columns("").Visible = False
        If caption = "" Then
            lookUp.Properties.Columns("").Caption = ""
        End If

    End Sub

    ''' <summary>
    ''' The lightest variant: it binds, builds the columns, sets one caption and uses a 300-pixel
    ''' popup with no hidden columns.
    ''' </summary>
    Public Sub ConfigureSimpleLookUp(ByVal lookUp As LookUpEdit, ByVal _key As String, ByVal caption As String)

        Dim _query As DataSet = New DataSet()
        _sqlText = _key
        _command.FillDataSet(_sqlText, _query)

        lookUp.Properties.DataSource = _query.Tables(0)
        lookUp.Properties.DisplayMember = ""
        lookUp.Properties.ValueMember = ""
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("").Caption = caption
        lookUp.Properties.PopupWidth = 300

    End Sub

    ''' <summary>
    ''' Binds CustomerSearchEdit to a query result keyed on the Code column. PopulateViewColumns
    ''' must run before the Description width is set, because that column only exists in the view
    ''' after population.
    ''' </summary>
    Public Sub LoadSearchLookUpByCode()
        Dim _query As DataSet = New DataSet()
        _sqlText = ""
        _command.FillDataSet(_sqlText, _query)

        CustomerSearchEdit.DataSource = _query.Tables(0)
        CustomerSearchEdit.ValueMember = "Code"
        CustomerSearchEdit.DisplayMember = ""
        CustomerSearchEdit.PopulateViewColumns()

        CustomerSearchEdit.View.Columns("Description").Width = 300

    End Sub

    ''' <summary>
    ''' Binds ProductSearchEdit so that Code is both the stored value and the displayed text. Code
    ''' is widened to 200 after the view columns are built.
    ''' </summary>
    Public Sub LoadSearchLookUpByName()
        Dim _query As DataSet = New DataSet()
        _sqlText = ""
        _command.FillDataSet(_sqlText, _query)

        ProductSearchEdit.DataSource = _query.Tables(0)
        ProductSearchEdit.ValueMember = "Code"
        ProductSearchEdit.DisplayMember = "Code"
        ProductSearchEdit.PopulateViewColumns()

        ProductSearchEdit.View.Columns("Code").Width = 200

    End Sub

    ''' <summary>
    ''' Same pattern for SupplierSearchEdit: Code is both value and display text, and Description is
    ''' widened once the columns exist.
    ''' </summary>
    Public Sub LoadSecondarySearchLookUp()
        Dim _query As DataSet = New DataSet()
        _sqlText = ""
        _command.FillDataSet(_sqlText, _query)

        SupplierSearchEdit.DataSource = _query.Tables(0)
        SupplierSearchEdit.ValueMember = "Code"
        SupplierSearchEdit.DisplayMember = "Code"
        SupplierSearchEdit.PopulateViewColumns()

        SupplierSearchEdit.View.Columns("Description").Width = 200

    End Sub

    ''' <summary>
    ''' Startup sequence. It seeds the date range, builds the grids, loads every filter list and
    ''' then restores saved combo selections. The selections come after the loaders because a
    ''' WinForms ComboBox can only select a value that is in its current item list.
    ''' </summary>
    Public Sub InitializeControls()

        DateToPicker.Value = AppSettings.DateTo
        DateFromPicker.Value = AppSettings.DateFrom

        ConfigureDetailGrid()
        ConfigurePageGrid()
        LoadInvoiceFilter()
        LoadOrderFilter()
        LoadCustomerFilter()
        LoadRegionFilter("")
        LoadRegionDetailFilter("")
        LoadCategoryFilter("")
        LoadStatusFilter()
        LoadPriorityFilter()
        LoadTypeFilter()
        LoadPageFilter()

        GroupOneCombo.SelectedValue = AppSettings.GroupOneValue
        GroupTwoCombo.SelectedValue = AppSettings.GroupTwoValue
        GroupThreeCombo.SelectedValue = AppSettings.GroupThreeValue
        TypeCombo.SelectedValue = AppSettings.DefaultComboValue
        RoleCombo.SelectedValue = AppSettings.DefaultComboValue
        CurrencyCombo.SelectedValue = AppSettings.DefaultComboValue
        StateCombo.SelectedValue = AppSettings.StateValue
        TerritoryCombo.SelectedValue = AppSettings.TerritoryValue
        LanguageCombo.SelectedValue = AppSettings.LanguageValue

        LoadSearchLookUpByCode()
        LoadSearchLookUpByName()
        LoadSecondarySearchLookUp()

        ' Each field gets its own GetRowCount result before SaveRecord and ConfigureColumns run.
        _pendingStatusCode = GetRowCount("")
        _monthFilterId = GetRowCount("")
        _recordId = GetRowCount("")
        _categoryFilterId = GetRowCount("")

        SaveRecord(AppSettings.DefaultFilter, 0)
        ConfigureColumns()

        ' Startup button layout: only Refresh and Print are active, the item grid is usable, and
        ' the filter group and all three tabs are off. ClearInputs produces the same layout except
        ' that it enables EditButton.
        RefreshButton.Enabled = True
        SaveButton.Enabled = False
        NewButton.Enabled = False
        DeleteButton.Enabled = False
        EditButton.Enabled = False
        PrintButton.Enabled = True
        ItemGrid.Enabled = True
        FilterGroup.Enabled = False

        ListTab.Enabled = False
        EditTab.Enabled = False
        DetailTab.Enabled = False
        SearchButton.Visible = True

        ' The branch list is bound first and its EditValue is set afterwards, so BranchId can
        ' match a row that is already loaded.
        BindLookUp(BranchLookup, "" & AppSettings.BranchFilter & "" & AppSettings.CompanyId & "", "")
        BranchLookup.EditValue = AppSettings.BranchId
        ' Company-specific lookups put CompanyId into their query text. PeriodLookUp,
        ' CategoryEdit, CustomerEdit and CustomerLookUp all share the supplier column layout.
        ConfigureCustomerLookUp(ContractEdit, "" & AppSettings.CompanyId & "", "")
        ConfigureProductLookUp(CategoryLookUp, "", "")
        ConfigureSupplierLookUp(PeriodLookUp, "" & AppSettings.CompanyId & "", "")
        ConfigureSupplierLookUp(CategoryEdit, "" & AppSettings.CompanyId & "", "")
        ConfigureSupplierLookUp(CustomerEdit, "" & AppSettings.CompanyId & "", "")
        ConfigureSupplierLookUp(CustomerLookUp, "", "")
        ConfigureSimpleLookUp(CurrencyLookup, "", "")
        ConfigureSimpleLookUp(CodeEdit, "", "")
        ConfigureSimpleLookUp(CompanyLookUp, "", "")
        ' Selects the first row of the company list that was just loaded, so the editor does not
        ' start blank.
        CompanyLookUp.ItemIndex = 0

        ' UCase makes the option check ignore letter case. When it matches, the detail page is
        ' taken off the tab control and printing from the menu is hidden. The DetailTab object
        ' itself remains, so later Enabled assignments to it still work.
        If UCase(AppSettings.DetailTabOption) = "" Then
            MainTabs.TabPages.Remove(DetailTab)
            PrintMenuItem.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Switches to entering a new record. The filter group and the edit tab open, the item grid and
    ''' Refresh are disabled, and defaults are filled in from settings and from the cached tables.
    ''' </summary>
    Public Sub ShowNewEntryState()

        FilterGroup.Enabled = True
        ItemGrid.Enabled = False
        RefreshButton.Enabled = False
        SaveButton.Enabled = False
        NewButton.Enabled = True
        DeleteButton.Enabled = False
        EditButton.Enabled = True
        PrintButton.Enabled = True

        ' Any value other than -1 makes ConfirmAndClose ask before closing, so a new entry is
        ' protected from an accidental close.
        _currentRecordIndex = 1
        BranchLookup.EditValue = AppSettings.BranchId

        ' All five date editors start at today's date.
        OrderDateEdit.EditValue = Date.Today
        DueDateEdit.EditValue = Date.Today
        DateEditor.EditValue = Date.Today
        DocumentDateEdit.EditValue = Date.Today
        EndDateEdit.EditValue = Date.Today

        ' The branch is reset just above, so this query uses the default branch together with the
        ' configured date range, formatted with AppSettings.DateFormat.
        _sqlText = "" & Format(AppSettings.DateTo, AppSettings.DateFormat) & "" & Format(AppSettings.DateFrom, AppSettings.DateFormat) & "" & AppSettings.CompanyId & "" & BranchLookup.EditValue & ""

        ' Both branches fill PriceTextBox from the same scalar. Only the second copies it into
        ' ResultCodeBox through CDbl, which turns text such as "12.5" into 12.5 and back into
        ' "12.5". CDbl throws InvalidCastException on text that is not numeric.
        If AppSettings.UserRole = "" Then
            PriceTextBox.Text = CStr(_command.ExecuteScalar(_sqlText))
        Else
            PriceTextBox.Text = CStr(_command.ExecuteScalar(_sqlText))
            ResultCodeBox.Text = CStr(CDbl(PriceTextBox.Text))
        End If

        ' The quantity default rebuilds the same query text and runs it only when
        ' AutoQuantityOption matches, ignoring letter case.
        If UCase(AppSettings.AutoQuantityOption) = "" Then
            _sqlText = "" & Format(AppSettings.DateTo, AppSettings.DateFormat) & "" & Format(AppSettings.DateFrom, AppSettings.DateFormat) & "" & AppSettings.CompanyId & "" & BranchLookup.EditValue & ""
            QuantityTextBox.Text = CStr(_command.ExecuteScalar(_sqlText))
        End If

        ' Each default applies only when its cached table has exactly one row. For example, a
        ' single account row puts its Custcodelen into CustomerEdit. With zero or two rows the
        ' editor keeps its current value.
        If UCase(AppSettings.DefaultCustomerOption) = "" AndAlso _accountData.Tables(0).Rows.Count = 1 Then
            CustomerEdit.EditValue = _accountData.Tables(0).Rows(0)("Custcodelen")
        End If
        If UCase(AppSettings.DefaultCategoryOption) = "" AndAlso _dataSetCache.Tables(0).Rows.Count = 1 Then
            CategoryEdit.EditValue = _dataSetCache.Tables(0).Rows(0)("")
        End If
        If UCase(AppSettings.DefaultPeriodOption) = "" AndAlso _customerData.Tables(0).Rows.Count = 1 Then
            ' PeriodLookUp takes the Company_Name column from the single cached customer row, not
            ' a code column.
            PeriodLookUp.EditValue = _customerData.Tables(0).Rows(0)("Company_Name")
        End If
        If UCase(AppSettings.DefaultContractOption) = "" AndAlso _dataSetScratch.Tables(0).Rows.Count = 1 Then
            ContractEdit.EditValue = _dataSetScratch.Tables(0).Rows(0)("Custcodelen")
            ' Once the contract is filled in automatically, it is also taken out of the Tab order.
            ContractEdit.TabStop = False
        End If

        ListTab.Enabled = False
        DetailTab.Enabled = False
        EditTab.Enabled = True
        MainTabs.SelectedTab = EditTab
        SearchButton.Visible = False

        ' BuildGridTable replaces the grid source with one blank row and focuses it. This has to
        ' happen before the two SetRowCellValue calls at the end of this method.
        BuildGridTable()

        ' Currency defaults run in order. If both this option and the role check below apply, the
        ' later branch-based value is the one that stays in CurrencyLookup.
        If UCase(AppSettings.LockCurrencyOption) = "" Then
            CurrencyLookup.TabStop = False
            CurrencyLookup.Text = AppSettings.DefaultCurrency
        End If
        If AppSettings.UserRole = "" Then
            ' Reads a column from the branch row selected in BranchLookup, so this depends on the
            ' branch set earlier in this method.
            CurrencyLookup.Text = CStr(BranchLookup.GetColumnValue(""))
            CurrencyLookup.TabStop = False
        End If
        If UCase(AppSettings.LockCodeOption) = "" Then
            CodeEdit.TabStop = False
            CodeEdit.Text = AppSettings.DefaultCode
        End If

        ' Places the cursor on the order date so entry starts there.
        OrderDateEdit.Focus()

        ' Copies Code from the first two rows of _dataSetGroups into the focused row, which is row
        ' 0 from BuildGridTable. _dataSetGroups needs at least two rows, or Rows(1) throws.
        DetailGridView.SetRowCellValue(DetailGridView.FocusedRowHandle, "", _dataSetGroups.Tables(0).Rows(0)("Code"))
        DetailGridView.SetRowCellValue(DetailGridView.FocusedRowHandle, "", _dataSetGroups.Tables(0).Rows(1)("Code"))

    End Sub

    ''' <summary>
    ''' Creates a new DataTable on each call, dropping any rows from a previous entry. The column
    ''' defaults decide the contents of the blank row that is added: zeros in the numeric columns
    ''' except the fourth, which defaults to 1, and False in the flags.
    ''' </summary>
    Public Sub BuildGridTable()

        _gridTable = New DataTable()
        _gridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Integer)).DefaultValue = 0
        _gridTable.Columns.Add("Description", GetType(String)).DefaultValue = ""
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 1
        _gridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _gridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        ' Date columns default to DBNull, so the blank row shows no date until one is entered.
        _gridTable.Columns.Add("", GetType(Date)).DefaultValue = DBNull.Value
        _gridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _gridTable.Columns.Add("", GetType(Date)).DefaultValue = DBNull.Value
        _gridTable.Columns.Add("", GetType(Date)).DefaultValue = DBNull.Value
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _gridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _gridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _gridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _gridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Date)).DefaultValue = DBNull.Value
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Boolean)).DefaultValue = False
        _gridTable.Columns.Add("", GetType(Boolean)).DefaultValue = False
        _gridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _gridTable.Columns.Add("", GetType(String)).DefaultValue = ""
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        _gridTable.Columns.Add("", GetType(Double)).DefaultValue = 0
        ' Rows.Add() with no arguments creates one row built entirely from the defaults above.
        _gridTable.Rows.Add()

        ResultGrid.DataSource = _gridTable
        ' With ColumnAutoWidth off, the grid keeps each column's own width and scrolls
        ' horizontally instead of squeezing many columns into view.
        DetailGridView.OptionsView.ColumnAutoWidth = False

        DetailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center

        ' Row 0 is the only row, so focusing it makes FocusedRowHandle point at the row that
        ' ShowNewEntryState writes to.
        DetailGridView.FocusedRowHandle = 0

    End Sub

    ''' <summary>
    ''' Uses the same button layout as ShowNewEntryState but keeps the tabs closed and shows
    ''' SearchButton. Setting _currentRecordIndex to 0, which is not -1, still makes ConfirmAndClose
    ''' ask before closing.
    ''' </summary>
    Public Sub SetBrowseState()

        FilterGroup.Enabled = True
        ItemGrid.Enabled = False
        RefreshButton.Enabled = False
        SaveButton.Enabled = False
        NewButton.Enabled = True
        DeleteButton.Enabled = False
        EditButton.Enabled = True
        PrintButton.Enabled = True

        _currentRecordIndex = 0

        ListTab.Enabled = False
        EditTab.Enabled = False
        DetailTab.Enabled = False
        SearchButton.Visible = True

    End Sub

    ''' <summary>
    ''' Returns the form to its idle layout and empties every entry editor. Key lookups are reset to
    ''' 0, text lookups are reset to blank text, and check boxes are unticked.
    ''' </summary>
    Public Sub ClearInputs()

        FilterGroup.Enabled = False
        ItemGrid.Enabled = True
        RefreshButton.Enabled = True
        SaveButton.Enabled = False
        NewButton.Enabled = False
        DeleteButton.Enabled = False
        EditButton.Enabled = True
        PrintButton.Enabled = True
        RefreshButton.Focus()

        AmountLabel.Text = ""
        PriceTextBox.Clear()
        ResultCodeBox.Clear()
        TotalLabel.Text = ""
        QuantityTextBox.Clear()
        CategoryLookUp.EditValue = 0
        DueDatePicker.Checked = False
        CategoryEdit.EditValue = 0
        CustomerEdit.EditValue = 0
        PeriodLookUp.EditValue = 0
        TaxTextBox.Clear()
        CurrencyLookup.EditValue = ""
        CodeEdit.EditValue = ""
        DiscountTextBox.Clear()
        CustomerLookUp.EditValue = 0
        RegionEdit.EditValue = 0
        PriceTextBox2.Clear()
        BalanceBox.Clear()
        AdjustBox.Clear()
        PriceBox.Clear()
        RemarkBox.Clear()
        AddressBox.Clear()
        EmailBox.Clear()
        FaxBox.Clear()
        AmountBox.Clear()
        DiscountBaseBox.Clear()
        NetBaseBox.Clear()
        GrossBox.Clear()
        EndBox.Clear()
        NoteBox2.Clear()
        SecondQuantityBox.Clear()
        SecondNoteBox.Clear()
        Address3Box.Clear()
        Address2Box.Clear()
        CodeBox.Clear()
        AmountTextBox.Clear()
        ' Detaching the grid source drops the rows of _gridTable from view. BuildGridTable must
        ' run again before DetailGridView cells are written.
        ResultGrid.DataSource = Nothing
        ContractEdit.EditValue = 0
        BranchLookup.EditValue = 0
        NoteBox.Clear()
        ReferenceBox.Clear()
        CommentBox.Clear()
        EndBox.Clear()
        NoteBox2.Clear()
        ActiveCheck.Checked = False
        SecondQuantityBox.Clear()
        SecondNoteBox.Clear()
        SecondCheck.Checked = False
        Address3Box.Clear()
        Address2Box.Clear()
        ApprovedCheck.Checked = False
        LinkBox.Clear()

        ' Sets two cells to zero in every summary row. With no rows the range 0 To -1 is empty, so
        ' the loop body never runs.
        For i As Integer = 0 To SummaryView.RowCount - 1
            SummaryView.SetRowCellValue(i, "", 0)
            SummaryView.SetRowCellValue(i, "", 0)
        Next

        ' Applies the same per-row zeroing to the second detail view.
        For j As Integer = 0 To DetailGridView2.RowCount - 1
            DetailGridView2.SetRowCellValue(j, "", 0)
            DetailGridView2.SetRowCellValue(j, "", 0)
        Next

        ' -1 marks that no entry is in progress, so ConfirmAndClose closes without asking.
        _currentRecordIndex = -1

    End Sub

    ''' <summary>
    ''' Reloads with the default filter and then clears the form. The tabs are disabled after
    ''' ClearInputs, so the cleared layout ends with all three tabs off.
    ''' </summary>
    Public Sub ShowListModeFirst()
        SaveRecord(AppSettings.DefaultFilter, 0)
        ClearInputs()
        ListTab.Enabled = False
        EditTab.Enabled = False
        DetailTab.Enabled = False
        SearchButton.Visible = True
    End Sub

    ''' <summary>
    ''' Runs the same steps, in the same order, as ShowListModeFirst.
    ''' </summary>
    Public Sub ShowListModeSecond()
        SaveRecord(AppSettings.DefaultFilter, 0)
        ClearInputs()
        ListTab.Enabled = False
        EditTab.Enabled = False
        DetailTab.Enabled = False
        SearchButton.Visible = True
    End Sub

    ''' <summary>
    ''' Clears the form and closes the tabs without calling SaveRecord first.
    ''' </summary>
    Public Sub ShowReadyState()
        ClearInputs()
        ListTab.Enabled = False
        EditTab.Enabled = False
        DetailTab.Enabled = False
        SearchButton.Visible = True
    End Sub

    ''' <summary>
    ''' Closes at once when no entry is in progress (_currentRecordIndex is -1). Otherwise it asks
    ''' first, and only a Yes answer closes the form.
    ''' </summary>
    Public Sub ConfirmAndClose()

        If _currentRecordIndex = -1 Then

            Me.Close()

        Else

            ' A No answer leaves the form open with its state and inputs unchanged.
            If MsgBox("Reject", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                Me.Close()
            End If

        End If
    End Sub

#End Region

End Class

' Implements the labour-bill part of a data entry form. It fills DevExpress lookups and a detail
' grid from SQL tables, moves the form between new, browse and cleared states through the
' _editMode flag, and writes detail rows through the shared _dataAccess helper. SetupScreen binds
' the lookups and the main grid. EnterNewMode or LoadSelectedRow then fills the header editors,
' BuildGridSchema supplies an empty one-row detail table, and SaveEntryRow sends one detail row at
' a time to a stored procedure. ClearEntry and the Reset methods return to the cleared state,
' which CloseForm checks before closing. Most methods write the shared _commandText, so each call
' overwrites the text left by the previous one; the import supplies HorzAlignment for the grid
' columns.
Imports DevExpress.Utils

Partial Public Class DataEntryForm7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds branch rows that EnterNewMode reads when it auto-selects a branch; it starts as an
    ''' empty DataSet, so Tables(0) must be present before EnterNewMode runs.
    ''' </summary>
    Dim _branchesData As New DataSet

    Public Sub SaveEntryRow(ByVal e As Integer)
        ' The procedure is named before any parameter is added, and ExecuteProcedure at the end
        ' runs it with all of the parameters added in between.
        _dataAccess.SetProcedure("sp_addLaborUnionItem", CommandKind.StoredProcedure)
        ' Val reads the leading number of the label text, so "15" gives 15, the cleared value "0"
        ' gives 0, and text that does not start with a digit also gives 0.
        _dataAccess.AddProcedureParameters("@liNumber", _
            SqlDataType.int, _
            Val(_titleLabel.Text), _
            ParamDirection.Input, True)
        ' @liBillNo takes the row's slNumber cell, the value picked in the detail lookup, and Trim
        ' drops leading and trailing spaces, so " 7 " is sent as "7".
        _dataAccess.AddProcedureParameters("@liBillNo", _
            SqlDataType.varchar, _
            Trim(CStr(DetailGridView.GetRowCellValue(e, "slNumber"))), _
            ParamDirection.Input, True)
        ' CDbl needs a convertible value. A row built by BuildGridSchema starts at 1 here and at 0
        ' in the other numeric columns, so an untouched new row converts without error.
        _dataAccess.AddProcedureParameters("@liLabor", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liLabor")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liDriverName", _
            SqlDataType.varchar, _
            Trim(CStr(DetailGridView.GetRowCellValue(e, "liDriverName"))), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liDriverMobile", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liDriverMobile")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liGrossWeight", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liGrossWeight")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liLaborUnitPrice", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liLaborUnitPrice")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liLaborTotalPrice", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liLaborTotalPrice")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liLaborAddPer1", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liLaborAddPer1")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liLaborAddTotal1", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liLaborAddTotal1")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liLaborAddPer2", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liLaborAddPer2")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liShipNumber", _
            SqlDataType.varchar, _
            Trim(CStr(DetailGridView.GetRowCellValue(e, "liShipNumber"))), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liSpeedVehicleNumber", _
            SqlDataType.varchar, _
            Trim(CStr(DetailGridView.GetRowCellValue(e, "liSpeedVehicleNumber"))), _
            ParamDirection.Input, True)
        ' Both IIf branches are evaluated and the result is an Object. A Nothing cell is sent as
        ' DBNull.Value so the procedure receives SQL NULL, and a DBNull cell, the BuildGridSchema
        ' default, passes through unchanged.
        _dataAccess.AddProcedureParameters("@liLoadingDate", _
            SqlDataType.DateTime, _
            IIf(DetailGridView.GetRowCellValue(e, "liLoadingDate") Is Nothing, DBNull.Value, DetailGridView.GetRowCellValue(e, "liLoadingDate")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liReportNumber", _
            SqlDataType.varchar, _
            Trim(CStr(DetailGridView.GetRowCellValue(e, "liReportNumber"))), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liReportDate", _
            SqlDataType.DateTime, _
            IIf(DetailGridView.GetRowCellValue(e, "liReportDate") Is Nothing, DBNull.Value, DetailGridView.GetRowCellValue(e, "liReportDate")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liAdjustmentItem", _
            SqlDataType.varchar, _
            Trim(CStr(DetailGridView.GetRowCellValue(e, "liAdjustmentItem"))), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liGender", _
            SqlDataType.varchar, _
            Trim(CStr(DetailGridView.GetRowCellValue(e, "liGender"))), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liBasket", _
            SqlDataType.varchar, _
            Trim(CStr(DetailGridView.GetRowCellValue(e, "liBasket"))), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liNailStack", _
            SqlDataType.varchar, _
            Trim(CStr(DetailGridView.GetRowCellValue(e, "liNailStack"))), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liUnloading", _
            SqlDataType.varchar, _
            Trim(CStr(DetailGridView.GetRowCellValue(e, "liUnloading"))), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liKiloTransfer", _
            SqlDataType.varchar, _
            Trim(CStr(DetailGridView.GetRowCellValue(e, "liKiloTransfer"))), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liGovMaritimeIns", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liGovMaritimeIns")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liGovOutBorderIns", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liGovOutBorderIns")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liGovLongDistIns", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liGovLongDistIns")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liGovCustom", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liGovCustom")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liCommision", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liCommision")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liPayDateCheck", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liPayDateCheck")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liFuelTotalPrice", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liFuelTotalPrice")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liFuelAddPer1", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liFuelAddPer1")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liFuelAddTotal1", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liFuelAddTotal1")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liFuelAddPer2", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liFuelAddPer2")), _
            ParamDirection.Input, True)
        ' @liPayName is declared DateTime and gets the same Nothing-to-DBNull handling as the
        ' other date cells; its grid column is also typed DateTime.
        _dataAccess.AddProcedureParameters("@liPayName", _
            SqlDataType.DateTime, _
            IIf(DetailGridView.GetRowCellValue(e, "liPayName") Is Nothing, DBNull.Value, DetailGridView.GetRowCellValue(e, "liPayName")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liFuelUnitPrice", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liFuelUnitPrice")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liFuelAddTotal2", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liFuelAddTotal2")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liTotalNet", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liTotalNet")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liDeduction", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liDeduction")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liBillTotal", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liBillTotal")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liPayableTotal", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liPayableTotal")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liTransCertificate", _
            SqlDataType.varchar, _
            Trim(CStr(DetailGridView.GetRowCellValue(e, "liTransCertificate"))), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liCustomsDeclaration", _
            SqlDataType.varchar, _
            Trim(CStr(DetailGridView.GetRowCellValue(e, "liCustomsDeclaration"))), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liLaborPaidCash", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liLaborPaidCash")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liLaborPaidOnline", _
            SqlDataType.float, _
            CDbl(DetailGridView.GetRowCellValue(e, "liLaborPaidOnline")), _
            ParamDirection.Input, True)
        _dataAccess.AddProcedureParameters("@liFinalTotal", _
            SqlDataType.int, _
            CDbl(DetailGridView.GetRowCellValue(e, "liFinalTotal")), _
            ParamDirection.Input, True)
        ' Runs the procedure with every parameter added above; nothing is returned to the caller.
        _dataAccess.ExecuteProcedure()
    End Sub

    ''' <summary>
    ''' Refuses to save when the header number already exists in tbLaborUnion and otherwise passes
    ''' the same select to _dataAccess.UpdateRow. With the label at "15", both texts select liNumber
    ''' 15; they differ only by the space after the equals sign.
    ''' </summary>
    Public Sub SaveRecord()
        _commandText = "SELECT * FROM tbLaborUnion WHERE liNumber =" & CStr(Val(_titleLabel.Text))
        ' A scalar above 0 shows the message and leaves before anything is written.
        If CInt(_dataAccess.ExecuteScalar(_commandText)) > 0 Then
            MsgBox("This number already exists.", MsgBoxStyle.Information)
            Return
        End If
        _commandText = "SELECT * FROM tbLaborUnion WHERE liNumber = " & CStr(Val(_titleLabel.Text))
        _dataAccess.UpdateRow(_commandText)
    End Sub

    ''' <summary>
    ''' Fills lookup e from the SQL in [as] and uses by as the caption of the name column. The query
    ''' must return slNumber, slName, slAccExpCode and slAccRealCode, because those columns are
    ''' looked up by name after PopulateColumns.
    ''' </summary>
    Public Sub BindLookup(e As DevExpress.XtraEditors.LookUpEdit, [as] As String, by As String)
        Dim dsas As New DataSet
        _commandText = [as]
        _dataAccess.Fill(_commandText, dsas)
        ' Only the first table of the filled DataSet is bound. slName is shown in the edit box and
        ' slNumber becomes the EditValue.
        e.Properties.DataSource = dsas.Tables(0)
        e.Properties.DisplayMember = "slName"
        e.Properties.ValueMember = "slNumber"

        ' PopulateColumns builds the popup columns from the bound table, so it must follow the
        ' DataSource assignment and come before the column settings below.
        e.Properties.PopulateColumns()

        ' The id column and, further down, the two code columns are hidden, leaving slName and any
        ' other returned fields in a 1000-pixel popup.
        e.Properties.Columns("slNumber").Visible = False
        e.Properties.Columns("slName").Caption = by

        e.Properties.PopupWidth = 1000
        e.Properties.Columns("slAccExpCode").Visible = False
        e.Properties.Columns("slAccRealCode").Visible = False
    End Sub

    ''' <summary>
    ''' Binds the same way as BindLookup but hides no columns and uses a 600-pixel popup, so the
    ''' query only needs slNumber and slName.
    ''' </summary>
    Public Sub BindSimpleLookup(e As DevExpress.XtraEditors.LookUpEdit, [as] As String, by As String)
        Dim dsas As New DataSet
        _commandText = [as]
        _dataAccess.Fill(_commandText, dsas)
        e.Properties.DataSource = dsas.Tables(0)
        e.Properties.DisplayMember = "slName"
        e.Properties.ValueMember = "slNumber"

        e.Properties.PopulateColumns()

        e.Properties.Columns("slName").Caption = by

        e.Properties.PopupWidth = 600
    End Sub

    ''' <summary>
    ''' Binds the detail grid's in-cell lookup to every tbShipLabor row, sorted by name, without the
    ''' year or kind filter that the header lookups use; entries are stored by slNumber and shown by
    ''' slName.
    ''' </summary>
    Public Sub BindProductSearch()
        Dim dsSearchLookUp As New DataSet
        _commandText = "Select * From tbShipLabor Order By slName"
        _dataAccess.Fill(_commandText, dsSearchLookUp)
        DetailLookUpRepository.DataSource = dsSearchLookUp.Tables(0)
        DetailLookUpRepository.ValueMember = "slNumber"
        DetailLookUpRepository.DisplayMember = "slName"
        ' PopulateViewColumns creates the popup view's columns from the table, so
        ' View.Columns("slNumber") can be sized only after this call.
        DetailLookUpRepository.PopulateViewColumns()

        DetailLookUpRepository.View.Columns("slNumber").Width = 300
    End Sub

    ''' <summary>
    ''' Prepares the form by loading the status list and the detail lookup, binding the main grid
    ''' with the default filter and then binding the five header lookups.
    ''' </summary>
    Public Sub SetupScreen()
        EndDatePicker.Value = AppSettings.PeriodStart
        StartDatePicker.Value = AppSettings.PeriodEnd
        LoadStatusCombo()
        BindProductSearch()
        _activeStatus = LookupId("Active")
        RefreshGridData(AppSettings.DefaultFilter, CStr(0))
        ConfigureGridColumns()
        ' Only Cancel, Add and the main grid are usable at this point; the detail box and the
        ' filter panel stay locked until a bill is started or loaded.
        _cancelButton.Enabled = True
        _editButton.Enabled = False
        DeleteButton.Enabled = False
        ExportButton.Enabled = False
        SearchButton.Enabled = False
        AddButton.Enabled = True
        MainGrid.Enabled = True
        DetailsGroupBox.Enabled = False
        FilterPanel.Enabled = False
        ' Region and category both read tbShipLabor for the current year and are split by slKind 1
        ' and 2. Branches read tbShipBranch for the same year, while classes and customers are
        ' read for all years with the simpler binding.
        BindLookup(RegionLookup, "SELECT * FROM tbShipLabor WHERE slYear = " & CStr(AppSettings.YearId) & " AND slKind = 1 ORDER BY slName", "Region")
        BindLookup(_categoryLookUp, "SELECT * FROM tbShipLabor WHERE slYear = " & CStr(AppSettings.YearId) & " AND slKind = 2 ORDER BY slName", "Category")
        BindLookup(BranchLookup, "SELECT * FROM tbShipBranch WHERE slYear = " & CStr(AppSettings.YearId) & " ORDER BY slName", "Branch")
        BindSimpleLookup(ClassLookUp, "SELECT * FROM tbShipClass ORDER BY slName", "Class")
        BindSimpleLookup(CustomerLookup, "SELECT * FROM tbShipCustomer ORDER BY slName", "Customer")
    End Sub

    ''' <summary>
    ''' Starts a new bill by unlocking the detail area, locking the main grid, setting _editMode to
    ''' 1, proposing the next bill number and building an empty detail row.
    ''' </summary>
    Public Sub EnterNewMode()
        DetailsGroupBox.Enabled = True
        MainGrid.Enabled = False
        _cancelButton.Enabled = False
        _editButton.Enabled = False
        DeleteButton.Enabled = True
        ExportButton.Enabled = False
        SearchButton.Enabled = True
        AddButton.Enabled = True

        _editMode = 1
        ' The next number is the highest liNumber in the current period and year plus one, so a
        ' highest of 41 gives 42. With no matching rows, ISNULL turns the NULL maximum into 0,
        ' giving 1. The dates are formatted with AppSettings.DateFormat and quoted as literals.
        _commandText = "SELECT ISNULL(MAX(liNumber), 0) + 1 FROM tbLaborUnion WHERE liBillDate BETWEEN '" & Format(AppSettings.PeriodStart, AppSettings.DateFormat) & "' AND '" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & "' AND liYear = " & CStr(AppSettings.YearId)
        ' The proposed number only goes into CodeTextBox; the header label that SaveEntryRow and
        ' SaveRecord read is not changed here.
        CodeTextBox.Text = CStr(_dataAccess.ExecuteScalar(_commandText))
        ' A default is picked only when the setting reads "TRUE" in any letter case and the
        ' matching DataSet's first table has exactly one row. With zero or several rows the lookup
        ' is left for the user; the category and region blocks work the same way.
        If UCase(AppSettings.AutoSelectBranch) = "TRUE" AndAlso _branchesData.Tables(0).Rows.Count = 1 Then
            BranchLookup.EditValue = _branchesData.Tables(0).Rows(0)("slNumber")
        End If
        If UCase(AppSettings.AutoSelectCategory) = "TRUE" AndAlso _categoriesData.Tables(0).Rows.Count = 1 Then
            _categoryLookUp.EditValue = _categoriesData.Tables(0).Rows(0)("slNumber")
        End If
        If UCase(AppSettings.AutoSelectRegion) = "TRUE" AndAlso _historyData.Tables(0).Rows.Count = 1 Then
            RegionLookup.EditValue = _historyData.Tables(0).Rows(0)("slNumber")
        End If
        FilterPanel.Enabled = False
        ' BuildGridSchema must run before the last line, which writes into the row it creates and
        ' focuses.
        BuildGridSchema()
        KindComboBox.SelectedIndex = 0
        FirstComboBox.SelectedIndex = 0
        ' With the lock on, Tab skips the class box and its text is preset to
        ' AppSettings.DefaultClass; the customer block below works the same way.
        If UCase(AppSettings.LockClass) = "TRUE" Then
            ClassLookUp.TabStop = False
            ClassLookUp.Text = AppSettings.DefaultClass
        End If
        If UCase(AppSettings.LockCustomer) = "TRUE" Then
            CustomerLookup.TabStop = False
            CustomerLookup.Text = AppSettings.DefaultCustomer
        End If
        CodeTextBox.Focus()
        ' Copies dfNotes from the first row of _defaultsData into the new detail row, so that
        ' table needs at least one row whenever a bill is started.
        DetailGridView.SetRowCellValue(DetailGridView.FocusedRowHandle, "liLaborNotes", _defaultsData.Tables(0).Rows(0)("dfNotes"))
    End Sub

    ''' <summary>
    ''' Replaces _activeTable with a new one-row table and binds it to DetailGrid, which drops any
    ''' rows shown before. Rows.Add() with no values fills each column from its DefaultValue: 1 for
    ''' liLabor, 0 for other numbers, "" for text, DBNull for dates and False for the two flags.
    ''' </summary>
    Public Sub BuildGridSchema()
        _activeTable = New DataTable
        ' SaveEntryRow reads cells by these column names, so a column renamed here must be renamed
        ' there as well.
        _activeTable.Columns.Add("liLineNo", GetType(Integer)).DefaultValue = 0
        _activeTable.Columns.Add("slNumber", GetType(Integer)).DefaultValue = 0
        _activeTable.Columns.Add("liDriverName", GetType(String)).DefaultValue = ""
        _activeTable.Columns.Add("liLabor", GetType(Double)).DefaultValue = 1
        _activeTable.Columns.Add("liBasket", GetType(String)).DefaultValue = ""
        _activeTable.Columns.Add("liGrossWeight", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liLaborTotalPrice", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liLaborAddPer1", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liLaborAddTotal1", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liLaborAddPer2", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liLaborAddTotal2", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liGender", GetType(String)).DefaultValue = ""
        _activeTable.Columns.Add("liTransCertificate", GetType(String)).DefaultValue = ""
        _activeTable.Columns.Add("liLaborUnitPrice", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liLoadingDate", GetType(DateTime)).DefaultValue = DBNull.Value
        _activeTable.Columns.Add("liReportNumber", GetType(String)).DefaultValue = ""
        _activeTable.Columns.Add("liReportDate", GetType(DateTime)).DefaultValue = DBNull.Value
        _activeTable.Columns.Add("liAdjustmentItem", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liPayableTotal", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liGovOutBorderIns", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liShipNumber", GetType(String)).DefaultValue = ""
        _activeTable.Columns.Add("liSpeedVehicleNumber", GetType(String)).DefaultValue = ""
        _activeTable.Columns.Add("liNailStack", GetType(String)).DefaultValue = ""
        _activeTable.Columns.Add("liUnloading", GetType(String)).DefaultValue = ""
        _activeTable.Columns.Add("liKiloTransfer", GetType(String)).DefaultValue = ""
        _activeTable.Columns.Add("liGovMaritimeIns", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liGovLongDistIns", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liCommision", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liGovCustom", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liPayDateCheck", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liFuelUnitPrice", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liFuelTotalPrice", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liFuelAddPer1", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liPayName", GetType(DateTime)).DefaultValue = DBNull.Value
        _activeTable.Columns.Add("liFuelAddTotal1", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liFuelAddPer2", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liFuelAddTotal2", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liTotalNet", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liDeduction", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liBillTotal", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liIsPaid", GetType(Boolean)).DefaultValue = False
        _activeTable.Columns.Add("liIsPosted", GetType(Boolean)).DefaultValue = False
        _activeTable.Columns.Add("liLaborNotes", GetType(String)).DefaultValue = ""
        _activeTable.Columns.Add("liCustomsDeclaration", GetType(String)).DefaultValue = ""
        _activeTable.Columns.Add("liLaborPaidCash", GetType(Double)).DefaultValue = 0
        _activeTable.Columns.Add("liLaborPaidOnline", GetType(Double)).DefaultValue = 0
        _activeTable.Rows.Add()
        DetailGrid.DataSource = _activeTable
        ' With auto width off, each column keeps its own width and the grid scrolls sideways
        ' instead of squeezing the many columns into view.
        DetailGridView.OptionsView.ColumnAutoWidth = False
        DetailGridView.Columns("liGrossWeight").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("liLaborTotalPrice").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("liLaborAddTotal1").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("liLaborAddTotal2").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("liPayDateCheck").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("liFuelAddTotal1").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("liFuelTotalPrice").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("liTotalNet").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("liFuelUnitPrice").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("liFuelAddTotal2").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("liBillTotal").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("liGovCustom").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("liLaborPaidCash").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        DetailGridView.Columns("liPayableTotal").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        ' Focusing row 0 lets EnterNewMode's final SetRowCellValue write into the single new row.
        DetailGridView.FocusedRowHandle = 0
    End Sub

    ''' <summary>
    ''' Opens the detail area for an already loaded bill with the same buttons as EnterNewMode, but
    ''' sets _editMode to 0 and keeps the loaded number and detail rows.
    ''' </summary>
    Public Sub EnterBrowseMode()
        DetailsGroupBox.Enabled = True
        MainGrid.Enabled = False
        _cancelButton.Enabled = False
        _editButton.Enabled = False
        DeleteButton.Enabled = True
        ExportButton.Enabled = False
        SearchButton.Enabled = True
        AddButton.Enabled = True

        _editMode = 0
        FilterPanel.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns to the cleared state: the detail area is locked, the main grid is usable again and
    ''' every header editor is emptied. _titleLabel goes back to "0", which Val turns into 0 in the
    ''' save code.
    ''' </summary>
    Public Sub ClearEntry()
        DetailsGroupBox.Enabled = False
        MainGrid.Enabled = True
        _cancelButton.Enabled = True
        _editButton.Enabled = False
        DeleteButton.Enabled = False
        ExportButton.Enabled = False
        SearchButton.Enabled = True
        AddButton.Enabled = True

        _cancelButton.Focus()
        _titleLabel.Text = "0"
        CodeTextBox.Clear()
        _categoryLookUp.EditValue = 0
        BranchLookup.EditValue = 0
        RegionLookup.EditValue = 0
        ItemSixTextBox.Clear()
        ClassLookUp.EditValue = ""
        CustomerLookup.EditValue = ""
        SeventhDetailTextBox.Clear()
        BalanceTextBox.Clear()
        EighthDetailTextBox.Clear()
        FourthDetailTextBox.Clear()
        DiscountTextBox.Clear()
        FirstDetailTextBox.Clear()
        ItemTwoTextBox.Clear()
        FifthDetailTextBox.Clear()
        ItemSevenTextBox.Clear()
        ' Unbinding the grid leaves the _activeTable object alone; BuildGridSchema creates a new
        ' one for the next bill.
        DetailGrid.DataSource = Nothing
        ' -1 marks the cleared state, which lets CloseForm close without a prompt.
        _editMode = -1
    End Sub

    ''' <summary>
    ''' Reloads the main grid with the default filter and then clears the editor. ResetAfterSave
    ''' does the same, while ResetEditor skips the reload.
    ''' </summary>
    Public Sub ResetForm()
        RefreshGridData(AppSettings.DefaultFilter, CStr(0))
        ClearEntry()
        FilterPanel.Enabled = False
    End Sub

    Public Sub ResetAfterSave()
        RefreshGridData(AppSettings.DefaultFilter, CStr(0))
        ClearEntry()
        FilterPanel.Enabled = False
    End Sub

    ''' <summary>
    ''' Clears the editor without requerying, so the main grid keeps the rows it already shows.
    ''' </summary>
    Public Sub ResetEditor()
        ClearEntry()
        FilterPanel.Enabled = False
    End Sub

    ''' <summary>
    ''' Closes at once when _editMode is -1. In new or browse mode it asks first, and the form stays
    ''' open on No.
    ''' </summary>
    Public Sub CloseForm()
        If _editMode = -1 Then
            Me.Close()
        ElseIf MsgBox("Do you want to close without saving?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Copies the focused main-grid row into the header editors and then loads its detail rows
    ''' through LoadGridData. It does nothing unless a data row is focused and at least one row is
    ''' selected; negative handles such as group rows are skipped.
    ''' </summary>
    Public Sub LoadSelectedRow()
        If MainGridView.FocusedRowHandle >= 0 Then
            If MainGridView.SelectedRowsCount > 0 Then
                _titleLabel.Text = CStr(MainGridView.GetFocusedRowCellValue("liNumber"))
                CodeTextBox.Text = CStr(MainGridView.GetFocusedRowCellValue("liBillNo"))
                ' CDate requires liBillDate to hold a date. The lookups below receive the raw cell
                ' values, while the class and customer boxes are set through their Text.
                DateValuePicker.Value = CDate(MainGridView.GetFocusedRowCellValue("liBillDate"))
                ' The branch, category and region lookups take the liLabor, liOrigin and
                ' liDestination columns respectively.
                BranchLookup.EditValue = MainGridView.GetFocusedRowCellValue("liLabor")
                _categoryLookUp.EditValue = MainGridView.GetFocusedRowCellValue("liOrigin")
                RegionLookup.EditValue = MainGridView.GetFocusedRowCellValue("liDestination")
                ClassLookUp.Text = CStr(MainGridView.GetFocusedRowCellValue("liWarrateeSpeedVehicle"))
                CustomerLookup.Text = CStr(MainGridView.GetFocusedRowCellValue("liSpeedVehicle"))
                ItemSixTextBox.Text = CStr(MainGridView.GetFocusedRowCellValue("liDriverName"))
                FirstComboBox.Text = CStr(MainGridView.GetFocusedRowCellValue("liBonusVehicleType"))
                KindComboBox.Text = CStr(MainGridView.GetFocusedRowCellValue("liBonusVehicleOwnership"))
                SeventhDetailTextBox.Text = CStr(MainGridView.GetFocusedRowCellValue("liDriverMobile"))
                EighthDetailTextBox.Text = CStr(MainGridView.GetFocusedRowCellValue("liBillTotal"))
                BalanceTextBox.Text = CStr(MainGridView.GetFocusedRowCellValue("liPayableBalance"))
                ItemSevenTextBox.Text = CStr(MainGridView.GetFocusedRowCellValue("liDeductionPercentage"))
                FifthDetailTextBox.Text = CStr(MainGridView.GetFocusedRowCellValue("liDeductionTotal"))
                FourthDetailTextBox.Text = CStr(MainGridView.GetFocusedRowCellValue("liPayableTotal"))
                DiscountTextBox.Text = CStr(MainGridView.GetFocusedRowCellValue("liPaidTotal"))
                ItemTwoTextBox.Text = CStr(MainGridView.GetFocusedRowCellValue("liNotes"))
                FirstDetailTextBox.Text = CStr(MainGridView.GetFocusedRowCellValue("liDescription"))
                ' The filter panel is enabled only once a bill is loaded; every other method in
                ' this file that touches the panel disables it.
                FilterPanel.Enabled = True
                LoadGridData()
            End If
        End If
    End Sub
End Class

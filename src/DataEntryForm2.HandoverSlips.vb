' Runs a data-entry form for slip records. It fills DevExpress lookup editors from SQL queries,
' switches the form between idle, adding and editing states, copies the focused list row into the
' detail fields, and sends DetailsGridView rows to stored procedures. InitializeForm has to run
' first, because it loads the counts, the lookups and the first search that later steps rely on.
' BeginAdd or BeginEdit opens the details, NhapChungTu and SaveDetailRow each write one grid row,
' and AfterSave, AfterDelete and CancelEdit all return to the idle state through ResetForm. The
' database calls in this part share one mySqlConnector and the _sqlText field, and mnAddNew tells
' CloseWithConfirm which state is open.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports Stimulsoft.Report
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.ViewInfo


Partial Public Class DataEntryForm2
    Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' One connector shared by every method below, which each set a command or SQL text and run it
  ''' before the next one starts. Calls on it must stay one after another, not interleaved.
  ''' </summary>
  Dim mySqlConnector As New DataAccess3
  ' ======================================================================================
  '   FORM LEVEL VARIABLES & OBJECTS
  '   These are global to the form
  ' ======================================================================================
    ''' <summary>
    ''' 1 while adding, 0 while editing, -1 when nothing is open after ResetForm. It starts at 0, so
    ''' until ResetForm first runs, CloseWithConfirm treats the form as being edited and asks.
    ''' </summary>
    Private mnAddNew As Integer
    ''' <summary>
    ''' Filled once by InitializeForm through CountByCode, and Integer fields start at 0 until then.
    ''' _count3 is later appended to the first statement built in UpdateRelatedRecords, so
    ''' InitializeForm must have run before any delete.
    ''' </summary>
    Private _count1 As Integer
    Private _count2 As Integer
    Private _count3 As Integer
    Private _count4 As Integer

    Friend ToDatePicker As New System.Windows.Forms.DateTimePicker
    Friend FromDatePicker As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Holds the open record's id as text. DeleteRecord, UpdateRelatedRecords and the posting check
    ''' in ShowSelectedRecord parse it with CDbl, which throws InvalidCastException on non-numeric
    ''' text, so those steps need a record shown first. ResetForm blanks it.
    ''' </summary>
    Friend IdLabel As New System.Windows.Forms.Label
    Friend EditButton As System.Windows.Forms.Button
    Friend SaveButton As System.Windows.Forms.Button
    Friend CloseButton As New System.Windows.Forms.Button
    Friend NewButton As System.Windows.Forms.Button
    Friend RemarkTextBox As New System.Windows.Forms.TextBox
    Friend ReferenceTextBox As New System.Windows.Forms.TextBox
    Friend AlternateTabPage As New System.Windows.Forms.TabPage
    ''' <summary>
    ''' InitializeForm loads this lookup and only afterwards sets its EditValue to
    ''' AppSettings.DefaultUnitId, so the default is matched against rows that are already bound.
    ''' </summary>
    Friend UnitLookUp As New DevExpress.XtraEditors.LookUpEdit

#Region "supplies record"

    ''' <summary>
    ''' Writes the grid row with handle e to the GiaoNhanChungTu stored procedure, reading one cell
    ''' for each parameter. Numeric cells go through CDbl, which gives 0 for Nothing but throws on
    ''' DBNull, so those cells need a value. Text cells are trimmed.
    ''' </summary>
    Sub NhapChungTu(ByVal e As Integer)
        mySqlConnector.SetCommand("GiaoNhanChungTu", CommandKind.StoredProcedure)
        ' create new records
        mySqlConnector.AddParameter("@Type", SqlDataType.int, CDbl(DetailsGridView.GetRowCellValue(e, "Type_Document")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("@SoChungTu", SqlDataType.varchar, Trim(CStr(DetailsGridView.GetRowCellValue(e, "Document_No"))), ParamDirection.Input, True)
        mySqlConnector.AddParameter("@Ngay_ChungTu", SqlDataType.DateTime, Format(DetailsGridView.GetRowCellValue(e, "Document_Day"), ""), ParamDirection.Input, True)
        mySqlConnector.AddParameter("@DonVi", SqlDataType.varchar, Trim(CStr(DetailsGridView.GetRowCellValue(e, "Don_Vi"))), ParamDirection.Input, True)
        mySqlConnector.AddParameter("@MaHang", SqlDataType.varchar, Trim(CStr(DetailsGridView.GetRowCellValue(e, "Ma_Hang"))), ParamDirection.Input, True)
        mySqlConnector.AddParameter("@GPVNMA", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "GPVNMA")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("@SoLuong", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "So_Luong")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("@GPNMB", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "GPNMB")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("@GPNĐL", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "GPNDL")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("@GPNKB", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "GPNKB")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("@GPTSTBTW", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "GPTSTBTW")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("@GPTSTBCĐ", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "GPTSTBCD")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("@Khac", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "Khac")), ParamDirection.Input, True)
        ' @Loai_Hang is always sent as 0, whatever the row holds.
        mySqlConnector.AddParameter("@Loai_Hang", SqlDataType.float, 0, ParamDirection.Input, True)
        mySqlConnector.AddParameter("@TongCong", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "Tong_cong")), ParamDirection.Input, True)
        ' Type_Document decides how the three parameters below are filled. For example, a type 3
        ' row with Tong_cong 250 sends @GiaTriVNM 0, @GPNcong 0 and @GPNtru 250. A type 1 row
        ' instead puts its GPVNMA value into @GPNcong. A type other than 1, 2 or 3 adds none of
        ' the three.
        Dim sptype As Object = DetailsGridView.GetRowCellValue(e, "Type_Document")
        ' sptype is an Object, so this is a late-bound comparison. A numeric cell holding 1 and a
        ' text cell holding "1" both match.
        If sptype = "1" Then
            mySqlConnector.AddParameter("@GiaTriVNM", SqlDataType.float, 0, ParamDirection.Input, True)
            mySqlConnector.AddParameter("@GPNcong", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "GPVNMA")), ParamDirection.Input, True)
            mySqlConnector.AddParameter("@GPNtru", SqlDataType.float, 0, ParamDirection.Input, True)
        ElseIf sptype = "2" Then
            mySqlConnector.AddParameter("@GiaTriVNM", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "Tong_cong")), ParamDirection.Input, True)
            mySqlConnector.AddParameter("@GPNcong", SqlDataType.float, 0, ParamDirection.Input, True)
            mySqlConnector.AddParameter("@GPNtru", SqlDataType.float, 0, ParamDirection.Input, True)
        ElseIf sptype = "3" Then
            mySqlConnector.AddParameter("@GiaTriVNM", SqlDataType.float, 0, ParamDirection.Input, True)
            mySqlConnector.AddParameter("@GPNcong", SqlDataType.float, 0, ParamDirection.Input, True)
            mySqlConnector.AddParameter("@GPNtru", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "Tong_cong")), ParamDirection.Input, True)
        End If
        mySqlConnector.AddParameter("@IDImportSlips", SqlDataType.int, CDbl(DetailsGridView.GetRowCellValue(e, "ID_Giao_Nhan")), ParamDirection.Input, True)
        ' Runs only after every parameter has been added, in the order of the calls above,
        ' including @IDImportSlips taken from ID_Giao_Nhan.
        mySqlConnector.Execute()

    End Sub
#End Region

    ''' <summary>
    ''' Sends every cell of grid row e to a stored procedure in the same way as NhapChungTu, but
    ''' without a branch on the row type. Each parameter's value comes from one cell: CDbl for
    ''' number and int parameters, and Trim(CStr(...)) for text, which throws if the cell holds
    ''' DBNull.
    ''' </summary>
    Public Sub SaveDetailRow(ByVal e As Integer)
        mySqlConnector.SetCommand("", CommandKind.StoredProcedure)
        mySqlConnector.AddParameter("", SqlDataType.int, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.varchar, Trim(CStr(DetailsGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        ' A cell that is Nothing is replaced by a text literal rather than passed through. IIf
        ' evaluates both branches, so the cell is read twice either way.
        mySqlConnector.AddParameter("", SqlDataType.varchar, IIf(DetailsGridView.GetRowCellValue(e, "") Is Nothing, "", DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.varchar, Trim(CStr(DetailsGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.varchar, Trim(CStr(DetailsGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        ' A date cell that is Nothing is sent as DBNull.Value, so the procedure receives NULL
        ' instead of a default date. The same applies to the two later date parameters.
        mySqlConnector.AddParameter("", SqlDataType.DateTime, IIf(DetailsGridView.GetRowCellValue(e, "") Is Nothing, DBNull.Value, DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.varchar, Trim(CStr(DetailsGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.DateTime, IIf(DetailsGridView.GetRowCellValue(e, "") Is Nothing, DBNull.Value, DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.varchar, Trim(CStr(DetailsGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.varchar, Trim(CStr(DetailsGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.varchar, Trim(CStr(DetailsGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.varchar, Trim(CStr(DetailsGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.varchar, Trim(CStr(DetailsGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.varchar, Trim(CStr(DetailsGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.DateTime, IIf(DetailsGridView.GetRowCellValue(e, "") Is Nothing, DBNull.Value, DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.int, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.varchar, Trim(CStr(DetailsGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.varchar, Trim(CStr(DetailsGridView.GetRowCellValue(e, ""))), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.float, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        mySqlConnector.AddParameter("", SqlDataType.int, CDbl(DetailsGridView.GetRowCellValue(e, "")), ParamDirection.Input, True)
        ' Executes once with all of the parameters above. Adding, removing or reordering a call
        ' changes what the procedure receives.
        mySqlConnector.Execute()
    End Sub

    ''' <summary>
    ''' Runs two statements built from the id in IdLabel, in this order, and then
    ''' UpdateRelatedRecords for the same id. Every statement parses IdLabel again, so the label
    ''' must not change until all of them have run.
    ''' </summary>
    Public Sub DeleteRecord()
        _sqlText = "" & CDbl(IdLabel.Text)
        mySqlConnector.ExecuteSql(_sqlText)
        _sqlText = "" & CDbl(IdLabel.Text)
        mySqlConnector.ExecuteSql(_sqlText)
        UpdateRelatedRecords()
    End Sub

    Public Sub UpdateRelatedRecords()
        ' The first statement combines the record id with _count3 from InitializeForm. The two
        ' after it use the id alone.
        _sqlText = "" & CDbl(IdLabel.Text) & "" & _count3
        mySqlConnector.ExecuteSql(_sqlText)
        _sqlText = "" & CDbl(IdLabel.Text) & ""
        mySqlConnector.ExecuteSql(_sqlText)
        _sqlText = "" & CDbl(IdLabel.Text) & ""
        mySqlConnector.ExecuteSql(_sqlText)
    End Sub

    ''' <summary>
    ''' Runs the given query into a new DataSet and binds its first table as the lookup's data
    ''' source, which replaces any earlier rows. PopulateColumns then creates a column for each
    ''' field. The visibility, caption and width changes after it depend on those columns existing,
    ''' so they must stay after that call.
    ''' </summary>
    Public Sub LoadCustomerLookUp(ByVal lookup As DevExpress.XtraEditors.LookUpEdit, ByVal sql As String, ByVal caption As String)
        Dim ds As New DataSet()
        _sqlText = sql
        mySqlConnector.FillDataSet(_sqlText, ds)
        ' Tables(0) needs the query to return at least one result set; otherwise this line throws.
        lookup.Properties.DataSource = ds.Tables(0)
        lookup.Properties.DisplayMember = ""
        lookup.Properties.ValueMember = ""
        lookup.Properties.PopulateColumns()
        lookup.Properties.Columns("").Visible = False
        lookup.Properties.Columns("").Visible = False
        lookup.Properties.Columns("").Visible = False
        lookup.Properties.Columns("").Caption = caption
        lookup.Properties.Columns("").Caption = ""
        ' This column gets a fixed 180-pixel width inside a 500-pixel popup.
        lookup.Properties.Columns("").Width = 180
        lookup.Properties.PopupWidth = 500
    End Sub

    ''' <summary>
    ''' Same load-and-bind steps as LoadCustomerLookUp, but hides one column and labels one with the
    ''' caller's caption. ShowSelectedRecord calls it again to rebind CategoryLookUp whenever a
    ''' record is shown.
    ''' </summary>
    Public Sub LoadCodeLookUp(ByVal lookup As DevExpress.XtraEditors.LookUpEdit, ByVal sql As String, ByVal caption As String)
        Dim ds As New DataSet()
        _sqlText = sql
        mySqlConnector.FillDataSet(_sqlText, ds)
        lookup.Properties.DataSource = ds.Tables(0)
        lookup.Properties.DisplayMember = ""
        lookup.Properties.ValueMember = ""
        lookup.Properties.PopulateColumns()
        lookup.Properties.Columns("").Visible = False
        lookup.Properties.Columns("").Caption = caption
        lookup.Properties.PopupWidth = 500
    End Sub

    ''' <summary>
    ''' Same steps with a 1000-pixel popup: two columns are hidden and three are given captions, one
    ''' from the caller.
    ''' </summary>
    Public Sub LoadItemLookUp(ByVal lookup As DevExpress.XtraEditors.LookUpEdit, ByVal sql As String, ByVal caption As String)
        Dim ds As New DataSet()
        _sqlText = sql
        mySqlConnector.FillDataSet(_sqlText, ds)
        lookup.Properties.DataSource = ds.Tables(0)
        lookup.Properties.DisplayMember = ""
        lookup.Properties.ValueMember = ""
        lookup.Properties.PopulateColumns()
        lookup.Properties.Columns("").Visible = False
        lookup.Properties.Columns("").Visible = False
        lookup.Properties.Columns("").Caption = caption
        lookup.Properties.PopupWidth = 1000
        lookup.Properties.Columns("").Caption = ""
        lookup.Properties.Columns("").Caption = ""
    End Sub

    ''' <summary>
    ''' Follows exactly the same steps as LoadItemLookUp, so a change in either one needs to be made
    ''' in both.
    ''' </summary>
    Public Sub LoadDetailsLookUp(ByVal lookup As DevExpress.XtraEditors.LookUpEdit, ByVal sql As String, ByVal caption As String)
        Dim ds As New DataSet()
        _sqlText = sql
        mySqlConnector.FillDataSet(_sqlText, ds)
        lookup.Properties.DataSource = ds.Tables(0)
        lookup.Properties.DisplayMember = ""
        lookup.Properties.ValueMember = ""
        lookup.Properties.PopulateColumns()
        lookup.Properties.Columns("").Visible = False
        lookup.Properties.Columns("").Visible = False
        lookup.Properties.Columns("").Caption = caption
        lookup.Properties.PopupWidth = 1000
        lookup.Properties.Columns("").Caption = ""
        lookup.Properties.Columns("").Caption = ""
    End Sub

    ''' <summary>
    ''' Binds and labels one column and hides nothing, in a 300-pixel popup.
    ''' </summary>
    Public Sub LoadSimpleLookUp(ByVal lookup As DevExpress.XtraEditors.LookUpEdit, ByVal sql As String, ByVal caption As String)
        Dim ds As New DataSet()
        _sqlText = sql
        mySqlConnector.FillDataSet(_sqlText, ds)
        lookup.Properties.DataSource = ds.Tables(0)
        lookup.Properties.DisplayMember = ""
        lookup.Properties.ValueMember = ""
        lookup.Properties.PopulateColumns()
        lookup.Properties.Columns("").Caption = caption
        lookup.Properties.PopupWidth = 300
    End Sub

    ''' <summary>
    ''' Hides one column and sets two fixed captions; the caption argument is not used here.
    ''' </summary>
    Public Sub LoadUnitLookUp(ByVal lookup As DevExpress.XtraEditors.LookUpEdit, ByVal sql As String, ByVal caption As String)
        Dim ds As New DataSet()
        _sqlText = sql
        mySqlConnector.FillDataSet(_sqlText, ds)
        lookup.Properties.DataSource = ds.Tables(0)
        lookup.Properties.DisplayMember = ""
        lookup.Properties.ValueMember = ""
        lookup.Properties.PopulateColumns()
        lookup.Properties.Columns("").Visible = False
        lookup.Properties.PopupWidth = 300
        lookup.Properties.Columns("").Caption = ""
        lookup.Properties.Columns("").Caption = ""
    End Sub

    ''' <summary>
    ''' Prepares the form once: the date range from AppSettings, the combos, the four counts, the
    ''' idle button states and disabled tabs, the six lookups, the default unit, and then the first
    ''' search. ConfigureResultColumns runs after RunSearch, so it works on the grid after the
    ''' search has filled it.
    ''' </summary>
    Public Sub InitializeForm()
        FromDatePicker.Value = AppSettings.FromDate
        ToDatePicker.Value = AppSettings.ToDate
        FillSortCombo()
        FillPriorityCombo()
        FillCategoryCombo("")
        _count1 = CountByCode("")
        _count2 = CountByCode("")
        _count3 = CountByCode("")
        _count4 = CountByCode("")
        NewButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        DeleteButton.Enabled = False
        AddButton.Enabled = False
        CloseButton.Enabled = True
        DetailGrid.Enabled = True
        DetailGroupBox.Enabled = False
        DetailsTabPage.Enabled = False
        ListTabPage.Enabled = False
        AlternateTabPage.Enabled = False
        LoadItemLookUp(ItemLookUp, "", "")
        LoadDetailsLookUp(DetailsLookUp, "", "")
        LoadCustomerLookUp(CustomerLookUp, "", "")
        ' CategoryLookUp and SupplierLookUp both use query text built around AppSettings.BranchId,
        ' so their contents follow the current branch setting.
        LoadCodeLookUp(CategoryLookUp, "" & AppSettings.BranchId & "", "")
        LoadCodeLookUp(SupplierLookUp, "" & AppSettings.BranchId & "", "")
        LoadUnitLookUp(UnitLookUp, "", "")
        UnitLookUp.EditValue = AppSettings.DefaultUnitId
        RunSearch(AppSettings.DefaultFilter, 0)
        ConfigureResultColumns()
    End Sub

    ''' <summary>
    ''' Opens a new record: it enables the detail group and locks the list grid so the row can't
    ''' change while adding. It sets mnAddNew to 1 and sets up the details grid. RestoreGridLayout
    ''' comes after InitializeGrid, so the saved layout is applied to the grid in its new state.
    ''' </summary>
    Public Sub BeginAdd()
        DetailGroupBox.Enabled = True
        DetailGrid.Enabled = False
        NewButton.Enabled = False
        EditButton.Enabled = False
        SaveButton.Enabled = True
        DeleteButton.Enabled = False
        AddButton.Enabled = True
        CloseButton.Enabled = True
        mnAddNew = 1
        ' Set when Add starts, so the slip date cannot be later than that moment. ResetForm puts
        ' back the period's end that the form set on load.
        _datePicker.MaxDate = DateTime.Now
        InitializeGrid()
        DetailsTabPage.Enabled = True
        ListTabPage.Enabled = False
        AlternateTabPage.Enabled = False
        DetailTabControl.SelectedTab = DetailsTabPage
        DetailsLookUp.Text = AppSettings.DefaultDetailText
        ItemLookUp.Focus()
        AppSettings.RestoreGridLayout(DetailsGridView, "")
    End Sub

    ''' <summary>
    ''' Sets the same buttons and tabs as BeginAdd but leaves the shown fields, the details grid and
    ''' the date limit as ShowSelectedRecord left them. mnAddNew becomes 0, so closing asks for
    ''' confirmation.
    ''' </summary>
    Public Sub BeginEdit()
        DetailGroupBox.Enabled = True
        DetailGrid.Enabled = False
        NewButton.Enabled = False
        EditButton.Enabled = False
        SaveButton.Enabled = True
        DeleteButton.Enabled = False
        AddButton.Enabled = True
        CloseButton.Enabled = True
        mnAddNew = 0
        DetailsTabPage.Enabled = True
        ListTabPage.Enabled = False
        AlternateTabPage.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns the form to idle: it clears every field, sets the totals and lookup values to 0,
    ''' detaches the details grid and restores the date limit. mnAddNew is set to -1 last, so
    ''' CloseWithConfirm then closes without asking.
    ''' </summary>
    Public Sub ResetForm()
        DetailGroupBox.Enabled = False
        DetailGrid.Enabled = True
        NewButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        DeleteButton.Enabled = False
        AddButton.Enabled = True
        CloseButton.Enabled = True
        NewButton.Focus()
        IdLabel.Text = ""
        AmountTextBox.Clear()
        CategoryLabel.Text = "ID_Giao_Nhan"
        ReferenceTextBox.Clear()
        QuantityBox.Clear()
        RemarkTextBox.Clear()
        AddressBox.Clear()
        CityBox.Clear()
        NameTextBox.Clear()
        CodeTextBox.Clear()
        DetailsTextBox1.Clear()
        DetailsTextBox2.Clear()
        DetailsTextBox3.Clear()
        DetailsTextBox4.Clear()
        ContactTextBox.Clear()
        DetailsTextBox5.Clear()
        DetailsTextBox6.Clear()
        ExpiryTextBox.Clear()
        ExtraTextBox.Clear()
        _total1 = 0
        _total7 = 0
        _total6 = 0
        _total10 = 0
        _total11 = 0
        _total5 = 0
        _total8 = 0
        _total9 = 0
        _total4 = 0
        _total3 = 0
        _total2 = 0
        CustomerLookUp.EditValue = 0
        CategoryLookUp.EditValue = 0
        SupplierLookUp.EditValue = 0
        DetailsLookUp.EditValue = 0
        DetailsTabPage.Enabled = False
        ListTabPage.Enabled = False
        AlternateTabPage.Enabled = False
        ' Detaching the data source empties the details grid, so rows left over from the previous
        ' record can't be saved with the next one.
        DetailsGridControl.DataSource = Nothing
        DetailTabControl.SelectedTab = DetailsTabPage
        _datePicker.MaxDate = AppSettings.PeriodEnd
        mnAddNew = -1
    End Sub

    ''' <summary>
    ''' Searches again before resetting, so the list shows the saved record when the form returns to
    ''' idle.
    ''' </summary>
    Public Sub AfterSave()
        RunSearch(AppSettings.DefaultFilter, 0)
        ResetForm()
    End Sub

    ''' <summary>
    ''' Searches again so the list no longer shows the deleted record, then clears the fields that
    ''' still held it.
    ''' </summary>
    Public Sub AfterDelete()
        RunSearch(AppSettings.DefaultFilter, 0)
        ResetForm()
    End Sub

    ''' <summary>
    ''' Leaves the list as it was, since nothing was written; it only discards the entry state.
    ''' </summary>
    Public Sub CancelEdit()
        ResetForm()
    End Sub

    Public Sub CloseWithConfirm()
        If mnAddNew = -1 Then
            Me.Close()
            Return
        End If
        ' Any answer other than Yes keeps the form open, with its add or edit state unchanged.
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Copies the focused row of the list grid into the detail fields and sets which tab is shown
    ''' and whether posting is allowed.
    ''' </summary>
    Public Sub ShowSelectedRecord()
        ' A negative handle means no data row is focused, for example a group row or an empty
        ' grid. Leaving here keeps the fields as they were.
        If DetailGridView.FocusedRowHandle < 0 OrElse DetailGridView.SelectedRowsCount <= 0 Then
            Return
        End If
        IdLabel.Text = CStr(DetailGridView.GetFocusedRowCellValue(""))
        AmountTextBox.Text = CStr(DetailGridView.GetFocusedRowCellValue(""))
        Dim id As Integer = CInt(DetailGridView.GetFocusedRowCellValue(""))
        _sqlText = "" & id
        ' A scalar query keyed on the row id fills this box, so it shows a value that is not part
        ' of the grid row.
        EmailTextBox.Text = CStr(mySqlConnector.ExecuteScalar(_sqlText))
        ItemLookUp.EditValue = id
        ' DateTimePicker.Value throws ArgumentOutOfRangeException for a date past MaxDate.
        ' BeginAdd sets MaxDate to the moment of the add, and ResetForm puts back the period's end,
        ' so a slip dated later than that can be shown once the add ends.
        _datePicker.Value = CDate(DetailGridView.GetFocusedRowCellValue(""))
        CategoryLabel.Text = CStr(DetailGridView.GetFocusedRowCellValue(""))
        CustomerLookUp.EditValue = DetailGridView.GetFocusedRowCellValue("")
        ' A column of the selected customer decides how CategoryLookUp is reloaded, either for
        ' that customer or for the branch. The reload must come before the next line's EditValue
        ' so the value is looked up among the new rows. ItemIndex is zero-based, so 1 picks the
        ' second row.
        If CustomerLookUp.GetColumnValue("") = "" Then
            LoadCodeLookUp(CategoryLookUp, "" & CDbl(CustomerLookUp.GetColumnValue("")), "")
            CategoryLookUp.ItemIndex = 1
        Else
            LoadCodeLookUp(CategoryLookUp, "" & AppSettings.BranchId & "", "")
        End If
        CategoryLookUp.EditValue = DetailGridView.GetFocusedRowCellValue("")
        ReferenceTextBox.Text = CStr(DetailGridView.GetFocusedRowCellValue(""))
        AddressBox.Text = CStr(DetailGridView.GetFocusedRowCellValue(""))
        CityBox.Text = CStr(DetailGridView.GetFocusedRowCellValue(""))
        NameTextBox.Text = CStr(DetailGridView.GetFocusedRowCellValue(""))
        CodeTextBox.Text = CStr(DetailGridView.GetFocusedRowCellValue(""))
        SupplierLookUp.EditValue = DetailGridView.GetFocusedRowCellValue("")
        DetailsTextBox1.Text = CStr(DetailGridView.GetFocusedRowCellValue(""))
        DetailsTextBox2.Text = CStr(DetailGridView.GetFocusedRowCellValue(""))
        DetailsTextBox3.Text = CStr(DetailGridView.GetFocusedRowCellValue(""))
        DetailsTextBox4.Text = CStr(DetailGridView.GetFocusedRowCellValue(""))
        ContactTextBox.Text = CStr(DetailGridView.GetFocusedRowCellValue(""))
        DetailsTextBox5.Text = CStr(DetailGridView.GetFocusedRowCellValue(""))
        ' CDate throws on a DBNull cell, so the row needs a delivery date for the rest of the
        ' fields to load.
        DeliveryDatePicker.Value = CDate(DetailGridView.GetFocusedRowCellValue(""))
        ExpiryTextBox.Text = CStr(DetailGridView.GetFocusedRowCellValue(""))
        ExtraTextBox.Text = CStr(DetailGridView.GetFocusedRowCellValue(""))
        DetailsLookUp.EditValue = DetailGridView.GetFocusedRowCellValue("")
        DetailsTabPage.Enabled = False
        ' The same customer column picks which tab is enabled and shown, the list tab or the
        ' alternate one. The details tab stays disabled while a record is only being viewed.
        If CStr(CustomerLookUp.GetColumnValue("")) = "" Then
            ListTabPage.Enabled = False
            DetailTabControl.SelectedTab = AlternateTabPage
            AlternateTabPage.Enabled = True
        Else
            ListTabPage.Enabled = True
            DetailTabControl.SelectedTab = ListTabPage
            AlternateTabPage.Enabled = False
        End If
        RefreshGrid()
        Dim createdBy As Object = DetailGridView.GetFocusedRowCellValue("")
        ' Only a record created by another user is checked. For example, if the scalar query for
        ' its id returns 0, PostButton is enabled; if it returns 3, the button is disabled. When
        ' the current user created the row, the button keeps whatever state it had before.
        If AppSettings.CurrentUser <> createdBy Then
            _sqlText = "" & CDbl(IdLabel.Text)
            If mySqlConnector.ExecuteScalar(_sqlText) = 0 Then
                PostButton.Enabled = True
                Return
            End If
            PostButton.Enabled = False
        End If
    End Sub

End Class

' Runs a service-order entry screen. LoadForm has to run first: it builds the fixed three-row
' price grids GridDetail1 and GridDetail2 that SaveRecord, LoadSelectedRecord and ResetView read
' by row position 0 to 2. LoadSelectedRecord copies the focused list row into the edit controls
' and puts the order key in DateRangeLabel. SaveRecord sends the control values to an insert
' stored procedure, then writes detail rows keyed by that label. _editMode holds the shared state:
' EnterAddMode sets 1, EnterBrowseMode 0 and ResetView -1. SaveRecord checks it to decide whether
' to read back a new key, and CloseForm checks it to decide whether to ask before closing.
Imports DevExpress.XtraEditors

Partial Public Class DataEntryForm4
    Inherits Form

    ''' <summary>
    ''' Only LoadSelectedRecord enables this panel. Every other mode change here disables it, so it
    ''' is usable only while a loaded record is on screen.
    ''' </summary>
    Friend MainFilterPanel As New Panel
    Friend SubtotalTextBox As New TextBox
    Friend NumberTextBox As New TextBox
    ''' <summary>
    ''' Filled from the focused row by LoadSelectedRecord and emptied by ResetView.
    ''' </summary>
    Friend InfoTextBox As New TextBox
    Friend PackageCountTextBox As New TextBox

#Region "Add Data"
    ''' <summary>
    ''' Adds the parameters one by one for the insert procedure and runs it. It then writes one
    ''' detail row per named DetailGrid row, and finally one semicolon-joined list of the Truong
    ''' values. Most numeric fields pass through Val, which keeps only the leading number: "3.5kg"
    ''' becomes 3.5, and empty or non-numeric text becomes 0.
    ''' </summary>
    Public Sub SaveRecord(ByVal userId As Integer)
        DataAdapter.CommandSQL("InnerServicesider_Insert", CommandKind.StoredProcedure)
        DataAdapter.AddParameter("@InnerServicesiderNum", SqlDataType.int, Val(NumberTextBox.Text), ParamDirection.Input, True)
        ' The date is turned into text with AppSettings.DateTimeFormat before it is passed as the
        ' DateTime parameter, so that format must be one the parameter layer can read back as a
        ' date.
        DataAdapter.AddParameter("@InnerServicesiderDate", SqlDataType.DateTime, Format(DatePicker.Value, AppSettings.DateTimeFormat), ParamDirection.Input, True)
        DataAdapter.AddParameter("@TienCaUocTinh", SqlDataType.int, 0, ParamDirection.Input, True)
        ' These IDs come from labels that LoadSelectedRecord fills. On a new order that was never
        ' loaded, they are empty and go out as 0.
        DataAdapter.AddParameter("@ServicesiderID", SqlDataType.int, Val(DescriptionLabel2.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@CustomerID", SqlDataType.int, Val(CodeLabel.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@ReceivePlaceID", SqlDataType.int, Val(CreatedLabel.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@DeliveryPlaceID", SqlDataType.int, Val(CategoryLabel.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@VesselID", SqlDataType.int, Val(TotalLabel.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@LicensePlate", SqlDataType.varchar, Trim(NameBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@Container", SqlDataType.varchar, Trim(DiscountBox.Text), ParamDirection.Input, True)
        ' Both quantities are sent as the constant 15, whatever is on screen.
        DataAdapter.AddParameter("@CustomerQuantity", SqlDataType.int, 15, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Quantity", SqlDataType.int, 15, ParamDirection.Input, True)
        DataAdapter.AddParameter("@WeightCustomer", SqlDataType.float, Val(DescriptionTextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@MeasurementCustomer", SqlDataType.float, Val(TotalBox.Text), ParamDirection.Input, True)
        ' Reads GridDetail1 by position: row 0 feeds VND, row 1 USD and row 2 RMB. The rows must
        ' already exist from ConfigureMaterialGrid, or this indexing throws.
        DataAdapter.AddParameter("@M3VND", SqlDataType.float, Val(GridDetail1.Rows(0).Cells("Gia").Value), ParamDirection.Input, True)
        DataAdapter.AddParameter("@M3USD", SqlDataType.float, Val(GridDetail1.Rows(1).Cells("Gia").Value), ParamDirection.Input, True)
        DataAdapter.AddParameter("@M3RMB", SqlDataType.float, Val(GridDetail1.Rows(2).Cells("Gia").Value), ParamDirection.Input, True)
        ' These amount fields are sent as 0 on every insert. The form has no control for them.
        DataAdapter.AddParameter("@M2VND", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@M2USD", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@M2RMB", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@mdVND", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@mdUSD", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@FeeM3VND", SqlDataType.float, Val(LookupTextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@FeeM3RMB", SqlDataType.float, Val(SearchTextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@FeeM2VND", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@FeeMdVND", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@cbm", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@moto", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@bien", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@pho", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@ve", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@thucam", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@phutroi", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@soi", SqlDataType.float, Val(NoteTextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@boc", SqlDataType.float, Val(AmountBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@ha", SqlDataType.float, Val(ExtraTextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@kcl", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@phunoi", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@doc", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@manhoa", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@bocxep", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@giamhang", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@DoctorVND", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@DoctorUSD", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@AgencyVND", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@XuatHoaDonVND", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@XuatHoaDonUSD", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@XuatHoaDonRMB", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@TotalNetVND", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@TotalNetUSD", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@TotalNetRMB", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@ConfirmID", SqlDataType.float, 0, ParamDirection.Input, True)
        ' GridDetail2 is read by position in the same way as GridDetail1: rows 0, 1 and 2 map to
        ' VND, USD and RMB. The rows come from ConfigureItemGrid.
        DataAdapter.AddParameter("@ConfirmVND", SqlDataType.float, Val(GridDetail2.Rows(0).Cells("Truong").Value), ParamDirection.Input, True)
        DataAdapter.AddParameter("@ConfirmUSD", SqlDataType.float, Val(GridDetail2.Rows(1).Cells("Truong").Value), ParamDirection.Input, True)
        DataAdapter.AddParameter("@ConfirmRMB", SqlDataType.float, Val(GridDetail2.Rows(2).Cells("Truong").Value), ParamDirection.Input, True)
        DataAdapter.AddParameter("@ConfirmTotalVND", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@ConfirmTotalUSD", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@ConfirmTotalRMB", SqlDataType.float, Val(SubtotalTextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@ConfirmTotalVND_All", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@ConfirmTotalUSD_All", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@ConfirmTotalRMB_All", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@TotalGW", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@TotalCBM", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@DeclaredPrice", SqlDataType.float, Val(CityTextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@TaxID", SqlDataType.float, Val(PriceTextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@Paper", SqlDataType.float, Val(DepthBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@StampStamp", SqlDataType.float, Val(TxtDeduction.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@ImportTax", SqlDataType.float, Val(AddressTextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@VAT", SqlDataType.float, Val(Line1TextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@Fine", SqlDataType.float, Val(Line2TextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@TotalCaretaker", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Expertticket", SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@IsConfirm", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        ' An unchecked DueDatePicker sends DBNull, so the order has no confirm date.
        ' LoadSelectedRecord reverses this by unchecking the picker when the stored value is
        ' DBNull.
        If DueDatePicker.Checked Then
            DataAdapter.AddParameter("@ConfirmDate", SqlDataType.DateTime, Format(DueDatePicker.Value, AppSettings.DateTimeFormat), ParamDirection.Input, True)
        Else
            DataAdapter.AddParameter("@ConfirmDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        DataAdapter.AddParameter("@NVCSName", SqlDataType.varchar, Trim(FooterTextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@NVCSPhone", SqlDataType.varchar, Trim(HeaderTextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@NVCSCompany", SqlDataType.varchar, Trim(CityBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@NVCSNote", SqlDataType.varchar, Trim(ProductTextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@BageCount", SqlDataType.float, Val(PackageCountTextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@OrdersCountCheck", SqlDataType.varchar, Trim(CustomerTextBox.Text), ParamDirection.Input, True)
        ' EditValue is the hidden Id column, because BindLookup sets ValueMember to "Id". An empty
        ' selection goes through Val.
        DataAdapter.AddParameter("@Worker", SqlDataType.int, Val(CustomerLookup.EditValue), ParamDirection.Input, True)
        DataAdapter.AddParameter("@Userid", SqlDataType.int, userId, ParamDirection.Input, True)
        ' The header insert must finish before the detail loops below, because they key their rows
        ' on the order ID.
        DataAdapter.ExecuteNonQuery()
        ' A new order's key is read back after the insert as the highest InnerServicesiderID.
        If _editMode = 1 Then DateRangeLabel.Text = CStr(DataAdapter.ExecuteScalar("SELECT Max(InnerServicesiderID) FROM InnerServicesiderNewView"))
        Dim i As Integer
        ' Rows whose Ten cell is empty are skipped, so the 51 blank rows that ClearDetailGrid adds
        ' write nothing. For example, with DateRangeLabel "42" and Gia 150, the command is
        ' "InnerServicesiderDetail_Insert 42, 150".
        For i = 0 To DetailGrid.Rows.Count - 1
            If DetailGrid.Rows(i).Cells("Ten").Value <> "" Then
                ' The order key comes from DateRangeLabel, which LoadSelectedRecord fills for an
                ' existing order and the insert above for a new one.
                _sqlText = "InnerServicesiderDetail_Insert " & Val(DateRangeLabel.Text) & ", " & Val(DetailGrid.Rows(i).Cells("Gia").Value)
                DataAdapter.ExecuteNonQuery(_sqlText)
            End If
        Next i
        Dim str2 As String = ""
        Dim j As Integer
        ' Builds a ';'-separated list with no leading or trailing separator. The first non-empty
        ' row adds its Truong cell, and each later one adds ";" plus its Truong cell. Three such
        ' rows give "a;b;c".
        For j = 0 To DetailGrid.Rows.Count - 1
            If DetailGrid.Rows(j).Cells("Truong").Value <> "" Then
                If str2 <> "" Then
                    str2 = CStr(str2 & ";" & DetailGrid.Rows(j).Cells("Truong").Value)
                Else
                    str2 = CStr(DetailGrid.Rows(j).Cells("Truong").Value)
                End If
            End If
        Next j
        ' Each apostrophe is doubled so that the joined text stays inside one quoted SQL literal:
        ' a;O'Neil becomes 'a;O''Neil'. The order key follows through Val, so an empty label sends
        ' 0.
        _sqlText = "InnerServicesiderCustomsDetail_UpdateCustoms '" & str2.Replace("'", "''") & "', " & Val(DateRangeLabel.Text)
        DataAdapter.ExecuteNonQuery(_sqlText)
    End Sub
#End Region

    ''' <summary>
    ''' Runs three count queries keyed on the order ID in DateRangeLabel; the first also includes
    ''' _endMonth. If any count is above zero, it shows a message and returns before changing
    ''' anything. Only when all three are zero does it run one statement per DetailGrid row and then
    ''' a final statement for the order.
    ''' </summary>
    Public Sub ValidateInputs()
        _sqlText = "" & Val(DateRangeLabel.Text) & "" & _endMonth & ""
        If CInt(DataAdapter.ExecuteScalar(_sqlText)) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        _sqlText = "" & Val(DateRangeLabel.Text)
        If CInt(DataAdapter.ExecuteScalar(_sqlText)) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        _sqlText = "" & Val(DateRangeLabel.Text)
        If CInt(DataAdapter.ExecuteScalar(_sqlText)) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim i As Integer
        For i = 0 To DetailGrid.Rows.Count - 1
            ' Unlike the loops in SaveRecord, this loop skips no rows, so it also runs for blank
            ' rows.
            _sqlText = "" & Val(DetailGrid.Rows(i).Cells("").Value)
            DataAdapter.ExecuteNonQuery(_sqlText)
        Next i
        _sqlText = "" & Val(DateRangeLabel.Text)
        DataAdapter.ExecuteNonQuery(_sqlText)
    End Sub

#Region "XuLy Du Lieu"
    ''' <summary>
    ''' Rows.Add(3) appends three rows. SaveRecord and LoadSelectedRecord read only the first three,
    ''' so calling this a second time would add rows that are never saved.
    ''' </summary>
    Public Sub ConfigureMaterialGrid()
        GridDetail1.Rows.Add(3)
        GridDetail1.Rows(0).Cells("Ten").Value = "DỊCH VỤ"
        GridDetail1.Rows(0).Cells("Gia").Value = 0
        GridDetail1.Rows(1).Cells("Ten").Value = "ĐÓNG HÀNG"
        GridDetail1.Rows(1).Cells("Gia").Value = 0
        GridDetail1.Rows(2).Cells("Ten").Value = "CHIẾT SUẤT"
        GridDetail1.Rows(2).Cells("Gia").Value = 0
    End Sub

    ''' <summary>
    ''' This follows the same three-row layout as ConfigureMaterialGrid. The Truong cells start at
    ''' 0, and SaveRecord sends them as the Confirm VND, USD and RMB values.
    ''' </summary>
    Public Sub ConfigureItemGrid()
        GridDetail2.Rows.Add(3)
        GridDetail2.Rows(0).Cells("HaiQuan").Value = "Dịch vụ"
        GridDetail2.Rows(0).Cells("Truong").Value = 0

        GridDetail2.Rows(1).Cells("HaiQuan").Value = "Đối ngoại"
        GridDetail2.Rows(1).Cells("Truong").Value = 0

        GridDetail2.Rows(2).Cells("HaiQuan").Value = "HQ"
        GridDetail2.Rows(2).Cells("Truong").Value = 0
    End Sub

    ''' <summary>
    ''' The query's first result table must contain Id and TenCtmtp columns. PopulateColumns builds
    ''' the popup columns from that table, so the Columns("Id") and Columns("TenCtmtp") lookups
    ''' below work only after it runs. Id stays hidden but becomes the EditValue.
    ''' </summary>
    Public Sub BindLookup(ByVal lookup As LookUpEdit, ByVal sql As String, ByVal caption As String)
        Dim ds As DataSet = New DataSet()
        _sqlText = sql
        DataAdapter.LoadDataSet(_sqlText, ds)

        lookup.Properties.DataSource = ds.Tables(0)
        lookup.Properties.DisplayMember = "TenCtmtp"
        lookup.Properties.ValueMember = "Id"
        lookup.Properties.PopulateColumns()
        lookup.Properties.Columns("Id").Visible = False
        lookup.Properties.Columns("TenCtmtp").Caption = caption
        lookup.Properties.PopupWidth = 300
    End Sub

    ''' <summary>
    ''' Sets the order the form depends on. The price grids are built before any code indexes them,
    ''' and _startMonth and _endMonth are counted before ValidateInputs reads _endMonth. The form
    ''' then opens in list mode: the grid is enabled and the details and filter panels are disabled.
    ''' </summary>
    Public Sub LoadForm()
        ToDatePicker.Value = AppSettings.PeriodEnd
        FromDatePicker.Value = AppSettings.PeriodStart
        ConfigureMaterialGrid()
        ConfigureItemGrid()
        FillTypeCombo()
        FillStatusCombo()
        _startMonth = CountMatchingRecords("17")
        _endMonth = CountMatchingRecords("18")
        ' With two arguments, this resolves to a different SaveRecord overload, not the
        ' one-argument insert above.
        SaveRecord(AppSettings.DefaultFilter, 0)
        ConfigureGridColumns()
        CloseButton.Enabled = True
        _addButton.Enabled = False
        ExportButton.Enabled = False
        PrintButton.Enabled = False
        SearchButton.Enabled = False
        RefreshButton.Enabled = True
        _gridControl.Enabled = True
        DetailsGroupBox.Enabled = False
        MainFilterPanel.Enabled = False
        SecondaryFilterPanel.Enabled = False

        BindLookup(CustomerLookup, "" & AppSettings.BranchId & "", "Id")
        ' Selects the second row of the bound lookup data, not the first.
        CustomerLookup.ItemIndex = 1
    End Sub

    ''' <summary>
    ''' Switches to add mode. _editMode = 1 tells SaveRecord to read the new key back after the
    ''' insert. It also disables the list grid so the focused row cannot change while the order is
    ''' entered.
    ''' </summary>
    Public Sub EnterAddMode()
        DetailsGroupBox.Enabled = True
        _gridControl.Enabled = False
        CloseButton.Enabled = False
        _addButton.Enabled = False
        ExportButton.Enabled = True
        PrintButton.Enabled = False
        SearchButton.Enabled = True
        RefreshButton.Enabled = True
        _editMode = 1
        _sqlText = "SELECT Max(InnerServicesiderID) as MaxID FROM InnerServicesiderNewView " & Format(AppSettings.PeriodEnd, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodStart, AppSettings.SqlDateFormat) & "" & AppSettings.BranchId
        Dim maxId As Object = DataAdapter.ExecuteScalar(_sqlText)
        ' If the max query finds no row it returns DBNull, and the order number is left empty
        ' instead of throwing in CStr.
        NumberTextBox.Text = If(IsDBNull(maxId), "", CStr(maxId))
        MainFilterPanel.Enabled = False
        SecondaryFilterPanel.Enabled = False
        ' Gives the new order 51 blank detail rows to type into. ResetView left DetailGrid with
        ' none.
        ClearDetailGrid()
        SortComboBox.SelectedIndex = 0
        GroupComboBox.SelectedIndex = 0
    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the detail grid with 51 rows, 0 through 50 inclusive. The rows are cleared first,
    ''' so each Add appends at index i and the cell writes land on the new row. Ten is set to "" so
    ''' SaveRecord skips rows left untouched.
    ''' </summary>
    Public Sub ClearDetailGrid()
        DetailGrid.Rows.Clear()
        For i As Integer = 0 To 50
            DetailGrid.Rows.Add()
            DetailGrid.Rows(i).Cells("").Value = 0
            DetailGrid.Rows(i).Cells("").Value = 0
            DetailGrid.Rows(i).Cells("Ten").Value = ""
        Next
    End Sub

    ''' <summary>
    ''' Uses the same button layout as EnterAddMode, but sets _editMode = 0. SaveRecord then keeps
    ''' the key already in DateRangeLabel instead of reading a new one. It also leaves NumberTextBox
    ''' and the detail rows as they were.
    ''' </summary>
    Public Sub EnterBrowseMode()
        DetailsGroupBox.Enabled = True
        _gridControl.Enabled = False
        CloseButton.Enabled = False
        _addButton.Enabled = False
        ExportButton.Enabled = True
        PrintButton.Enabled = False
        SearchButton.Enabled = True
        RefreshButton.Enabled = True
        _editMode = 0
        MainFilterPanel.Enabled = False
        SecondaryFilterPanel.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns to list mode. It blanks every edit control and the order key, so a later Val of
    ''' DateRangeLabel gives 0. It removes all DetailGrid rows, so until ClearDetailGrid runs, the
    ''' SaveRecord and ValidateInputs loops do nothing. The two price grids keep their three rows,
    ''' with values reset to "0".
    ''' </summary>
    Public Sub ResetView()
        DetailsGroupBox.Enabled = False
        _gridControl.Enabled = True
        CloseButton.Enabled = True
        _addButton.Enabled = False
        ExportButton.Enabled = False
        PrintButton.Enabled = False
        SearchButton.Enabled = True
        RefreshButton.Enabled = True
        CloseButton.Focus()
        DateRangeLabel.Text = ""
        NumberTextBox.Clear()
        _countLabel.Text = ""
        ContactTextBox.Clear()
        DescriptionLabel2.Text = ""
        DueDatePicker.Checked = False
        InfoTextBox.Clear()
        AmountTextBox.Clear()
        CodeBox.Clear()
        OwnerTextBox.Clear()
        DescriptionTextBox.Clear()
        DiscountBox.Clear()
        NameBox.Clear()
        TotalBox.Clear()
        CodeTextBox.Clear()
        TotalLabel.Text = ""
        StockBox.Clear()
        BalanceLabel.Text = ""
        DiscountLabel.Text = ""
        PriceTextBox.Clear()
        AddressTextBox.Clear()
        SearchTextBox.Clear()
        SubtotalTextBox.Clear()
        AmountBox.Clear()
        CountryTextBox.Clear()
        StateTextBox.Clear()
        NoteTextBox.Clear()
        LookupTextBox.Clear()
        Line2TextBox.Clear()
        Line1TextBox.Clear()
        CityTextBox.Clear()
        ExtraTextBox.Clear()
        QuantityBox.Clear()
        SecondaryTextBox.Clear()
        TxtDeduction.Clear()
        DepthBox.Clear()
        DetailGrid.Rows.Clear()
        FooterTextBox.Clear()
        HeaderTextBox.Clear()
        CityBox.Clear()
        ProductTextBox.Clear()
        PackageCountTextBox.Clear()
        CustomerTextBox.Clear()
        Dim i As Integer
        For i = 0 To GridDetail1.Rows.Count - 1
            GridDetail1.Rows(i).Cells("Gia").Value = "0"
        Next i
        Dim j As Integer
        For j = 0 To GridDetail2.Rows.Count - 1
            GridDetail2.Rows(j).Cells("Truong").Value = "0"
        Next j
        ' -1 marks that no order is open, and CloseForm then closes without asking.
        _editMode = -1
    End Sub

    ''' <summary>
    ''' CancelEdit and FinishEdit run the same steps. Both also disable the two filter panels, which
    ''' ResetView leaves as they were.
    ''' </summary>
    Public Sub CancelEdit()
        SaveRecord(AppSettings.DefaultFilter, 0)
        ResetView()
        MainFilterPanel.Enabled = False
        SecondaryFilterPanel.Enabled = False
    End Sub

    Public Sub FinishEdit()
        SaveRecord(AppSettings.DefaultFilter, 0)
        ResetView()
        MainFilterPanel.Enabled = False
        SecondaryFilterPanel.Enabled = False
    End Sub

    Public Sub ResetControls()
        ResetView()
        MainFilterPanel.Enabled = False
        SecondaryFilterPanel.Enabled = False
    End Sub

    ''' <summary>
    ''' Closes straight away when no order is open. Otherwise it closes only if the user answers
    ''' Yes.
    ''' </summary>
    Public Sub CloseForm()
        If _editMode = -1 Then
            Me.Close()
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' A negative FocusedRowHandle means no data row is focused, and then nothing is loaded. Fields
    ''' are copied first; the filter panels and dependent grids are refreshed only after
    ''' DateRangeLabel holds the selected key.
    ''' </summary>
    Public Sub LoadSelectedRecord()
        If _gridView.FocusedRowHandle >= 0 AndAlso _gridView.SelectedRowsCount > 0 Then
            DateRangeLabel.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            NumberTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            DatePicker.Value = CDate(_gridView.GetFocusedRowCellValue(""))
            _countLabel.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            ContactTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            DatePicker2.Value = CDate(_gridView.GetFocusedRowCellValue(""))
            DescriptionLabel2.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            NotesLabel.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            InfoTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            BalanceLabel.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            StockBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            CodeLabel.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            CodeBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            CreatedLabel.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            AmountTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            CategoryLabel.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            OwnerTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            TotalLabel.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            CodeTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            ProfitLabel.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            NameBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            DiscountBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            DescriptionTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            TotalBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            SearchTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            NoteTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            GroupComboBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            SortComboBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            LookupTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            SubtotalTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            PriceTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            TxtDeduction.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            AddressTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            AmountBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            CityTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            DepthBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            Line1TextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            Line2TextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            ExtraTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            FooterTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            HeaderTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            CityBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            ProductTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            PackageCountTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            CustomerTextBox.Text = CStr(_gridView.GetFocusedRowCellValue(""))
            ' The price cells take the raw row values unconverted. SaveRecord applies Val to them
            ' when saving.
            GridDetail1.Rows(0).Cells("Gia").Value = _gridView.GetFocusedRowCellValue("")
            GridDetail1.Rows(1).Cells("Gia").Value = _gridView.GetFocusedRowCellValue("")
            GridDetail1.Rows(2).Cells("Gia").Value = _gridView.GetFocusedRowCellValue("")
            GridDetail2.Rows(0).Cells("Truong").Value = _gridView.GetFocusedRowCellValue("")
            GridDetail2.Rows(1).Cells("Truong").Value = _gridView.GetFocusedRowCellValue("")
            GridDetail2.Rows(2).Cells("Truong").Value = _gridView.GetFocusedRowCellValue("")
            ' A DBNull confirm date unchecks the picker, which makes SaveRecord send DBNull again.
            ' Otherwise the stored date is shown and the picker is checked.
            If IsDBNull(_gridView.GetFocusedRowCellValue("")) Then
                DueDatePicker.Checked = False
            Else
                DueDatePicker.Value = CDate(_gridView.GetFocusedRowCellValue(""))
                DueDatePicker.Checked = True
            End If
            ' These two lines are the only place in this class that enables the filter panels.
            MainFilterPanel.Enabled = True
            SecondaryFilterPanel.Enabled = True
            ' Reloads the dependent grids last, so they see the fields filled above.
            LoadGridData()
            ConfigureFirstGrid()
            ConfigureSecondGrid()
        End If
    End Sub
End Class

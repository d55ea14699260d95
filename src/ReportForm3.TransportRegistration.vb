' Saves a transportation registration header and its detail lines from this form's editors and
' grids, and switches the form between browsing and editing. SaveRecord turns the header fields
' and the focused row of MainGridView into one call of sp_TransportationRegistration_Add, then
' writes a wagon total taken from LinesGridView. SubmitLines walks LinesGridView and, for each
' row, uses Selected and Balance to choose between SaveDetailRows,
' sp_TransportationRegistration_AddDetail or a delete. WriteSummary then posts the rows, logs the
' count, marks the header Submitted and updates the serial and summary tables. Every database step
' goes through the shared _database object; CreateStoredProcedure carries no command handle, so
' each one must be followed by its SetParameter calls and an execute before the next command
' starts. _sqlText, _idLabel and _currentId are shared by the methods, and _currentId is only set
' by LoadDefaults.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports Stimulsoft.Report

Partial Public Class ReportForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole parameter list first and runs the procedure once; only after that succeeds
    ''' does it write CoalUsed. Each CDbl on a text box throws InvalidCastException on empty or
    ''' non-numeric text, and because all conversions happen before the execute, such a failure
    ''' leaves nothing written.
    ''' </summary>
    Public Sub SaveRecord()
        Dim authUserId As String
        Dim authUserName As String
        Dim registrationType As String

        ' An unset EditValue becomes Nothing, which VB string comparison treats as equal to "", so
        ' it also takes the Else branch and the three assignment fields go out as empty strings.
        If CStr(AuthUserLookUp.EditValue) <> "" Then
            ' GetColumnValue reads the row the lookup currently shows; the lookup is bound in
            ' LoadLookupData to UserID, AuthUserID and AuthUser, with UserID as its value.
            authUserId = CStr(AuthUserLookUp.GetColumnValue("AuthUserID"))
            authUserName = CStr(AuthUserLookUp.GetColumnValue("AuthUser"))
            registrationType = "Transportation Registration"
        Else
            authUserId = ""
            authUserName = ""
            registrationType = ""
        End If

        ' Parameters set from here on attach to this command until ExecuteNonQueryWithOutputIDSQL
        ' runs it, so no other _database command may be created in between.
        _database.CreateStoredProcedure("sp_TransportationRegistration_Add", CommandKind.StoredProcedure)

        ' AllocationID, and WagonsAssigned below, come from the focused row of MainGridView, so
        ' that grid needs a focused data row when saving.
        _database.SetParameter("@AllocationID", SqlDataType.int, MainGridView.GetFocusedRowCellValue("AllocationID"), ParamDirection.Input, True)
        _database.SetParameter("@InvoiceNumber", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' CDbl uses the current culture, so the decimal separator in the box must match it; for
        ' example "1.5" parses as 1.5 only under a culture that uses a point.
        _database.SetParameter("@QuantityoftheRequest", SqlDataType.int, CDbl(QuantityTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@UnitDescription", SqlDataType.varchar, Trim(DescriptionTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@ManifestNumber", SqlDataType.varchar, _typeComboBox.Text, ParamDirection.Input, True)
        _database.SetParameter("@WagonsAssignedbytheIndustry", SqlDataType.int, MainGridView.GetFocusedRowCellValue("WagonsAssigned"), ParamDirection.Input, True)
        _database.SetParameter("@SpecialInstructions", SqlDataType.varchar, Trim(_nameTextBox.Text), ParamDirection.Input, True)
        ' BeginEdit sets VehicleLookUp.EditValue to "", and CDbl("") throws, so the save stops
        ' here until a vehicle has been chosen.
        _database.SetParameter("@ReservedWagons", SqlDataType.int, CDbl(VehicleLookUp.EditValue), ParamDirection.Input, True)
        ' The date reaches the DateTime parameter as text in AppSettings.DateFormat, so that
        ' format decides how the server reads it; the same holds for @TicketWeightIn.
        _database.SetParameter("@DateTransportationDocument", SqlDataType.DateTime, Format(DocumentDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _database.SetParameter("@TicketWeightNet", SqlDataType.float, CDbl(RateTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@TicketWeightIn", SqlDataType.DateTime, Format(FromDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        ' SelectedValue feeds DestinationID, and the same combo's SelectedIndex picks the row of
        ' _lookupData.Tables(0) read next; this only gives the matching unit if the combo items
        ' and that table line up row for row.
        _database.SetParameter("@DestinationID", SqlDataType.int, StatusComboBox.SelectedValue, ParamDirection.Input, True)
        _database.SetParameter("@TransportationTarifProposed", SqlDataType.float, CDbl(WidthTextBox.Text), ParamDirection.Input, True)
        'UnitIdle
        Dim unitValue As Object = _lookupData.Tables(0).Rows(StatusComboBox.SelectedIndex)("UnitDescription")
        ' The unit decides which four of the eight totals carry the form values. "Ton" fills the
        ' tonnage fields and zeroes the wagon fields, "Wagon" does the opposite, and "TAB" zeroes
        ' all eight; for any other unit none of the eight is set. For example, with unit "Wagon"
        ' and TotalLoadTextBox "12", @TotalLoadWagon is 12 and @TotalLoadTonnage is 0. unitValue
        ' is an Object, so the comparisons are late bound.
        If unitValue = "Ton" Then
            _database.SetParameter("@TotalLoadTonnage", SqlDataType.float, CDbl(TotalLoadTextBox.Text), ParamDirection.Input, True)
            _database.SetParameter("@TotalIdleTonnage", SqlDataType.float, CDbl(TotalIdleTextBox.Text), ParamDirection.Input, True)
            _database.SetParameter("@NetPrice", SqlDataType.float, CDbl(NoteTextBox.Text), ParamDirection.Input, True)
            _database.SetParameter("@TotalPrice", SqlDataType.float, CDbl(TotalPriceTextBox.Text), ParamDirection.Input, True)
            _database.SetParameter("@TotalLoadWagon", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter("@TotalIdleWagon", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter("@NetPrice_Wagon", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter("@TotalPrice_Wagon", SqlDataType.float, 0, ParamDirection.Input, True)
        ElseIf unitValue = "Wagon" Then
            _database.SetParameter("@TotalLoadTonnage", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter("@TotalIdleTonnage", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter("@NetPrice", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter("@TotalPrice", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter("@TotalLoadWagon", SqlDataType.float, CDbl(TotalLoadTextBox.Text), ParamDirection.Input, True)
            _database.SetParameter("@TotalIdleWagon", SqlDataType.float, CDbl(TotalIdleTextBox.Text), ParamDirection.Input, True)
            _database.SetParameter("@NetPrice_Wagon", SqlDataType.float, CDbl(NoteTextBox.Text), ParamDirection.Input, True)
            _database.SetParameter("@TotalPrice_Wagon", SqlDataType.float, CDbl(TotalPriceTextBox.Text), ParamDirection.Input, True)
        ElseIf unitValue = "TAB" Then
            _database.SetParameter("@TotalLoadTonnage", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter("@TotalIdleTonnage", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter("@NetPrice", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter("@TotalPrice", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter("@TotalLoadWagon", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter("@TotalIdleWagon", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter("@NetPrice_Wagon", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.SetParameter("@TotalPrice_Wagon", SqlDataType.float, 0, ParamDirection.Input, True)
        End If

        ' From here on, parameters are set the same way whatever the unit.
        _database.SetParameter("@SpecialWagon", SqlDataType.float, CDbl(SpecialWagonTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@TariffOrderImplementing", SqlDataType.float, CDbl(TariffTextBox.Text), ParamDirection.Input, True)

        _database.SetParameter("@PropertyTax", SqlDataType.float, CDbl(TaxTextBox.Text), ParamDirection.Input, True)

        _database.SetParameter("@TotalTransportationTariff", SqlDataType.float, CDbl(SectionTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@TariffVAT", SqlDataType.float, CDbl(GradeTextBox.Text), ParamDirection.Input, True)
        ' GrandTotaltoPay goes out as trimmed text on a varchar parameter; unlike the totals
        ' around it, it is not passed through CDbl.
        _database.SetParameter("@GrandTotaltoPay", SqlDataType.varchar, Trim(VolumeTextBox.Text), ParamDirection.Input, True)

        'Other Variable
        _database.SetParameter("@WeightBySupervisorID", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Fields this form does not edit are sent as fixed blanks: empty text, zero, or
        ' DBNull.Value for the date parameters.
        _database.SetParameter("@Size", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter("@Kind", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter("@SealNumber", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter("@NetworkID", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter("@QuantityApproved", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.SetParameter("@Destination", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.SetParameter("@DestinationStation", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter("@ReceivedDispatchDeliveryOrder", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.SetParameter("@WagonsUsed", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.SetParameter("@WagonsUsedNumbers", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter("@ReceivedReadyToRegister", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.SetParameter("@WagonsApproved", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.SetParameter("@DeliveryOrderNumber", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter("@ReceivedDispatchDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.SetParameter("@Locomotive", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter("@GoodsLoadingDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.SetParameter("@RailwayCarriage", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter("@SupervisorName", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter("@ShiftLoaderID", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter("@ShiftHeadID", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' These three carry the values chosen at the top of the method, either the selected auth
        ' user or empty strings.
        _database.SetParameter("@AssignedbyUser", SqlDataType.varchar, authUserId, ParamDirection.Input, True)
        _database.SetParameter("@AssignedbyAuth", SqlDataType.varchar, authUserName, ParamDirection.Input, True)
        _database.SetParameter("@AssignedbyWHAuth", SqlDataType.varchar, registrationType, ParamDirection.Input, True)
        _database.SetParameter("@CoalHouseLoader", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter("@TransportationDocDateLimit", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.SetParameter("@ShortDistanceDO", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter("@ShortDistanceDODate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.SetParameter("@ManuverUnits", SqlDataType.varchar, Trim(CityTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@Manuver_DriverID", SqlDataType.varchar, Trim(ProvinceTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@VehicleID", SqlDataType.varchar, Trim(AddressTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@DriverID", SqlDataType.varchar, Trim(DistrictTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@ReceiptNumber", SqlDataType.varchar, Trim(PhoneTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@TicketNumber", SqlDataType.varchar, Trim(TotalTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@WarehouseArea", SqlDataType.varchar, Trim(ContactTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@ActualBerth", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.SetParameter("@ShortDistanceRate", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.SetParameter("@WharfWorker", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.SetParameter("@DocumentShippingCost", SqlDataType.float, 0, ParamDirection.Input, True)
        ' BranchID comes from AppSettings rather than from any control, so a record is always
        ' saved under the current branch.
        _database.SetParameter("@BranchID", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        ' The origin and real destination IDs are parsed from label text, so ReportLabel and
        ' CodeLabel must show numbers when saving.
        _database.SetParameter("@OriginID", SqlDataType.int, CDbl(ReportLabel.Text), ParamDirection.Input, True)
        _database.SetParameter("@RealDestinationID", SqlDataType.int, CDbl(CodeLabel.Text), ParamDirection.Input, True)
        _database.SetParameter("@TransportationCost", SqlDataType.float, CDbl(DepartmentTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@ExchangeRate", SqlDataType.float, CDbl(ApproverTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@VendorInstallment", SqlDataType.float, CDbl(CommentTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@DriverDocumentFee", SqlDataType.float, CDbl(RequesterTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@DriverFee", SqlDataType.float, CDbl(LocationTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@Dumping", SqlDataType.float, CDbl(DiscountTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@LayoutPlanning", SqlDataType.float, CDbl(ReasonTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@Management", SqlDataType.float, CDbl(NumberTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@TotalHandlingCost", SqlDataType.float, CDbl(FeeTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@Handling_Notice", SqlDataType.float, CDbl(ReviewTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@Handling_Lashing", SqlDataType.float, CDbl(ReviewTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@Handling_Dunnage", SqlDataType.float, CDbl(UnitTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@Handling_Porter", SqlDataType.float, CDbl(HeightTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@Handling_CleaningCrew", SqlDataType.float, CDbl(WeightTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@Handling_Forklift", SqlDataType.float, CDbl(DepthTextBox.Text), ParamDirection.Input, True)
        ' The lease amount is always sent as zero here, while maintenance and equipment are taken
        ' from their text boxes.
        _database.SetParameter("@WarehouseLease_Lease", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.SetParameter("@WarehouseLease_Maintenance", SqlDataType.float, CDbl(LevelTextBox.Text), ParamDirection.Input, True)
        _database.SetParameter("@WarehouseLease_Equipment", SqlDataType.float, CDbl(ShiftTextBox.Text), ParamDirection.Input, True)
        ' _idLabel identifies the registration, and the same label keys the CoalUsed update below
        ' and the statements in SubmitLines and WriteSummary.
        _database.SetParameter("@TransportationRegistrationID", SqlDataType.varchar, CDbl(_idLabel.Text), ParamDirection.Input, True)

        ' Runs the procedure with every parameter set since CreateStoredProcedure.
        _database.ExecuteNonQueryWithOutputIDSQL()

        'Total of the wagons on the resolved rows
        Dim wagonnumber As Double = 0
        ' Sums NumberDO over the rows whose WhResolved is True. For example, rows with NumberDO 2,
        ' 3 and 5 where only the first and third are resolved give 7; an empty grid leaves 0,
        ' which is still written.
        For i As Integer = 0 To LinesGridView.RowCount - 1 Step +1
            If LinesGridView.GetRowCellValue(i, "WhResolved") = True Then
                wagonnumber = wagonnumber + CDbl(LinesGridView.GetRowCellValue(i, "NumberDO"))
            End If

        Next

        ' CStr(CDbl(...)) turns the label text into a plain number before it is placed in the
        ' statement, so "0042" becomes 42.
        _sqlText = "UPDATE dbo.T_TransportationRegistrationCreditandDebit SET CoalUsed = " & CStr(wagonnumber) & " WHERE TransportationRegistrationID = " & CStr(CDbl(_idLabel.Text))
        _database.ExecuteNonQuerySQL(_sqlText)

    End Sub

    ''' <summary>
    ''' Acts row by row. A selected row with Balance 0 calls SaveDetailRows, a selected row with a
    ''' positive Balance inserts one detail through the procedure, and a selected row with a
    ''' negative Balance is skipped. An unselected row with a positive Balance has its stored detail
    ''' deleted, and any other unselected row is left alone.
    ''' </summary>
    Public Sub SubmitLines()
        For i As Integer = 0 To LinesGridView.RowCount - 1 Step +1
            If LinesGridView.GetRowCellValue(i, "Selected") = True Then
                Dim balance As Double = CDbl(LinesGridView.GetRowCellValue(i, "Balance"))
                If balance = 0 Then
                    ' The argument is the registration ID, not the row, so every selected
                    ' zero-balance row repeats the same call with the same value.
                    SaveDetailRows(CInt(CDbl(_idLabel.Text)))
                ElseIf balance > 0 Then
                    ' Each qualifying row gets a new command whose parameters are all set below
                    ' and executed at the end of this branch, before the loop moves on.
                    _database.CreateStoredProcedure("sp_TransportationRegistration_AddDetail", CommandKind.StoredProcedure)
                    _database.SetParameter("@TransportationRegistrationID", SqlDataType.int, CDbl(_idLabel.Text), ParamDirection.Input, True)
                    _database.SetParameter("@RequestCategoryID", SqlDataType.int, AppSettings.CategoryId, ParamDirection.Input, True)
                    ' Each detail row is inserted with a quantity of 1 and no wagon or driver
                    ' number.
                    _database.SetParameter("@Quantity", SqlDataType.float, 1, ParamDirection.Input, True)
                    _database.SetParameter("@WagonNumber", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter("@TruckQuantity", SqlDataType.float, 0, ParamDirection.Input, True)
                    ' CalculationMode chooses whether @Weight or @WagonQuantity is sent; "Ton" and
                    ' "Tonnage" are handled alike, and for any other mode neither parameter is
                    ' set. The same choice is made for @NetWeight and @NetWagon below.
                    Select Case AppSettings.CalculationMode
                        Case "Ton", "Tonnage"
                            _database.SetParameter("@Weight", SqlDataType.float, CDbl(LinesGridView.GetRowCellValue(i, "Weight")), ParamDirection.Input, True)
                        Case "Wagon"
                            _database.SetParameter("@WagonQuantity", SqlDataType.float, CDbl(LinesGridView.GetRowCellValue(i, "WagonQuantity")), ParamDirection.Input, True)
                    End Select
                    _database.SetParameter("@DriverNumber", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter("@DetailID", SqlDataType.int, CDbl(LinesGridView.GetRowCellValue(i, "DetailID")), ParamDirection.Input, True)
                    _database.SetParameter("@DeliveryOrderID", SqlDataType.int, CDbl(LinesGridView.GetRowCellValue(i, "DeliveryOrderID")), ParamDirection.Input, True)
                    _database.SetParameter("@VehicleCategoryID", SqlDataType.int, 0, ParamDirection.Input, True)
                    _database.SetParameter("@Tariff", SqlDataType.float, 0, ParamDirection.Input, True)
                    Select Case AppSettings.CalculationMode
                        Case "Ton", "Tonnage"
                            _database.SetParameter("@NetWeight", SqlDataType.float, CDbl(LinesGridView.GetRowCellValue(i, "NetWeight")), ParamDirection.Input, True)
                        Case "Wagon"
                            _database.SetParameter("@NetWagon", SqlDataType.float, CDbl(LinesGridView.GetRowCellValue(i, "NetWagon")), ParamDirection.Input, True)
                    End Select
                    _database.SetParameter("@GrossWeight", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@TareWeight", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@Shortage", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@Remarks", SqlDataType.varchar, "", ParamDirection.Input, True)
                    ' Each detail takes the header's destination from StatusComboBox, not from its
                    ' grid row.
                    _database.SetParameter("@DestinationID", SqlDataType.int, StatusComboBox.SelectedValue, ParamDirection.Input, True)
                    _database.SetParameter("@TotalLoadTonnage", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@TotalIdleTonnage", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@NetPrice", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@TotalPrice", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@TotalLoadWagon", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@TotalIdleWagon", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@NetPrice_Wagon", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@TotalPrice_Wagon", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@TariffOrderImplementing", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@PropertyTax", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@TotalTransportationTariff", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@TariffVAT", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@GrandTotaltoPay", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter("@TransportationCost", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@ExchangeRate", SqlDataType.float, 0, ParamDirection.Input, True)
                    ' IIf evaluates both arms, so the cell is read twice. Only Nothing is replaced
                    ' by "" or 0; a DBNull cell is passed on unchanged. The same pattern covers
                    ' the handling, dumping, planning, management and lease cells below.
                    _database.SetParameter("@ManuverUnits", SqlDataType.varchar, IIf(LinesGridView.GetRowCellValue(i, "ManuverUnits") Is Nothing, "", LinesGridView.GetRowCellValue(i, "ManuverUnits")), ParamDirection.Input, True)
                    _database.SetParameter("@Manuver_DriverID", SqlDataType.varchar, IIf(LinesGridView.GetRowCellValue(i, "DriverID") Is Nothing, "", LinesGridView.GetRowCellValue(i, "DriverID")), ParamDirection.Input, True)
                    _database.SetParameter("@ShortDistanceDO", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter("@VehicleID", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter("@ReceiptNumber", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter("@TicketNumber", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter("@WarehouseArea", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter("@ActualBerth", SqlDataType.varchar, "", ParamDirection.Input, True)
                    ' LoadedWeight, IdleWeight and NetAmount go through CDbl with no Nothing
                    ' check, so these cells must hold numbers for every row that reaches this
                    ' branch.
                    _database.SetParameter("@LoadedWeight", SqlDataType.float, CDbl(LinesGridView.GetRowCellValue(i, "LoadedWeight")), ParamDirection.Input, True)
                    _database.SetParameter("@IdleWeight", SqlDataType.float, CDbl(LinesGridView.GetRowCellValue(i, "IdleWeight")), ParamDirection.Input, True)
                    _database.SetParameter("@Handling_Lashing", SqlDataType.float, IIf(LinesGridView.GetRowCellValue(i, "Lashing") Is Nothing, 0, LinesGridView.GetRowCellValue(i, "Lashing")), ParamDirection.Input, True)
                    _database.SetParameter("@Handling_Notice", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@Handling_Dunnage", SqlDataType.float, IIf(LinesGridView.GetRowCellValue(i, "Dunnage") Is Nothing, 0, LinesGridView.GetRowCellValue(i, "Dunnage")), ParamDirection.Input, True)
                    _database.SetParameter("@Handling_Porter", SqlDataType.float, IIf(LinesGridView.GetRowCellValue(i, "Porter") Is Nothing, 0, LinesGridView.GetRowCellValue(i, "Porter")), ParamDirection.Input, True)
                    _database.SetParameter("@Handling_CleaningCrew", SqlDataType.float, IIf(LinesGridView.GetRowCellValue(i, "CleaningCrew") Is Nothing, 0, LinesGridView.GetRowCellValue(i, "CleaningCrew")), ParamDirection.Input, True)
                    _database.SetParameter("@Handling_Forklift", SqlDataType.float, IIf(LinesGridView.GetRowCellValue(i, "Forklift") Is Nothing, 0, LinesGridView.GetRowCellValue(i, "Forklift")), ParamDirection.Input, True)
                    _database.SetParameter("@Dumping", SqlDataType.float, IIf(LinesGridView.GetRowCellValue(i, "Dumping") Is Nothing, 0, LinesGridView.GetRowCellValue(i, "Dumping")), ParamDirection.Input, True)
                    _database.SetParameter("@LayoutPlanning", SqlDataType.float, IIf(LinesGridView.GetRowCellValue(i, "LayoutPlanning") Is Nothing, 0, LinesGridView.GetRowCellValue(i, "LayoutPlanning")), ParamDirection.Input, True)
                    _database.SetParameter("@Management", SqlDataType.float, IIf(LinesGridView.GetRowCellValue(i, "Management") Is Nothing, 0, LinesGridView.GetRowCellValue(i, "Management")), ParamDirection.Input, True)
                    _database.SetParameter("@TotalHandlingCost", SqlDataType.float, IIf(LinesGridView.GetRowCellValue(i, "TotalHandlingCost") Is Nothing, 0, LinesGridView.GetRowCellValue(i, "TotalHandlingCost")), ParamDirection.Input, True)
                    _database.SetParameter("@HandlingMode", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter("@WarehouseLease_Lease", SqlDataType.float, IIf(LinesGridView.GetRowCellValue(i, "WarehouseLease") Is Nothing, 0, LinesGridView.GetRowCellValue(i, "WarehouseLease")), ParamDirection.Input, True)
                    _database.SetParameter("@WarehouseLease_Equipment", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@WarehouseLease_Maintenance", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _database.SetParameter("@StorageReturnWorkingDay", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@ShortDistanceRate", SqlDataType.float, 0, ParamDirection.Input, True)
                    _database.SetParameter("@AdditionalInformation", SqlDataType.int, 0, ParamDirection.Input, True)
                    _database.SetParameter("@NetAmount", SqlDataType.float, CDbl(LinesGridView.GetRowCellValue(i, "NetAmount")), ParamDirection.Input, True)
                    'add detail
                    _database.ExecuteNonQueryWithOutputIDSQL()
                End If
            ElseIf CDbl(LinesGridView.GetRowCellValue(i, "Balance")) > 0 Then
                ' Reached only for an unselected row with a positive Balance; that row's stored
                ' detail is removed by its DetailID.
                _sqlText = "DELETE FROM dbo.T_TransportationRegistrationDetail WHERE DetailID = " & CStr(CDbl(LinesGridView.GetRowCellValue(i, "DetailID")))
                _database.ExecuteNonQuerySQL(_sqlText)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Posts and closes out the registration. Every grid row is marked Posted, then a log row is
    ''' added, the header is set to Submitted, and the serial and summary tables are updated when
    ''' the form calls for it. Each statement runs on its own, with no shared transaction in this
    ''' code.
    ''' </summary>
    Public Sub WriteSummary()
        For i As Integer = 0 To LinesGridView.RowCount - 1 Step +1
            ' Marks every row in the grid, whether or not it was Selected in SubmitLines.
            _sqlText = "UPDATE dbo.T_TransportationRegistrationDetail SET Posted = 1 WHERE DetailID = " & CStr(CDbl(LinesGridView.GetRowCellValue(i, "DetailID")))
            _database.ExecuteNonQuerySQL(_sqlText)
        Next
        ' _currentId is the count LoadDefaults took of T_TransportationRegistrationHD when the
        ' form loaded, not a fresh count taken here.
        _sqlText = "INSERT INTO dbo.T_TransportationRegistrationLog (TransportationRegistrationID, RecordCount) VALUES (" & CStr(CDbl(_idLabel.Text)) & ", " & CStr(_currentId) & ")"
        _database.ExecuteNonQuerySQL(_sqlText)
        _sqlText = "UPDATE dbo.T_TransportationRegistrationHD SET Status = 'Submitted' WHERE TransportationRegistrationID = " & CStr(CDbl(_idLabel.Text))
        _database.ExecuteNonQuerySQL(_sqlText)
        ' For serial numbering, a _serialId of 0 matches the serial by the number in SerialLabel
        ' together with this registration ID; any other value updates that SerialID directly. For
        ' example, a _serialId of 17 marks SerialID 17 as used, whatever the label shows.
        If Trim(VolumeLabel.Text) = "Serial" Then
            If _serialId = 0 Then
                _sqlText = "UPDATE dbo.T_SerialNumber SET Used = 1 WHERE SerialNumber = " & CStr(CDbl(SerialLabel.Text)) & " AND TransportationRegistrationID = " & CStr(CDbl(_idLabel.Text))
                _database.ExecuteNonQuerySQL(_sqlText)
            Else
                _sqlText = "UPDATE dbo.T_SerialNumber SET Used = 1 WHERE SerialID = " & CStr(_serialId)
                _database.ExecuteNonQuerySQL(_sqlText)
            End If
        End If
        ' A summary row is written only when the type combo reads "Summary"; the three values are
        ' placed in the statement unquoted.
        If _typeComboBox.Text = "Summary" Then
            _sqlText = "INSERT INTO dbo.T_TransportationSummary (Code, Quantity, Completed) VALUES (" & CStr(_codeValue) & ", " & CStr(_countValue) & ", " & CStr(_doneCount) & ")"
            _database.ExecuteNonQuerySQL(_sqlText)
        End If
    End Sub

    Public Sub SetRowFilter()
        ' Overwrites ContactTextBox, which SaveRecord sends as @WarehouseArea, so calling this
        ' before a save changes that field. Under en-US settings, a tax of "1234.5" is shown as
        ' "1,234.50"; a non-numeric TaxTextBox throws.
        ContactTextBox.Text = "Unit: " & Trim(DescriptionTextBox.Text) & ", Date: " & Format(DocumentDatePicker.Value, AppSettings.DisplayDateFormat) & ", Tax: " & Format(CDbl(TaxTextBox.Text), "#,##0.00")
    End Sub

    ''' <summary>
    ''' Runs the query, binds its first table and shapes the popup. The column names are fixed, so
    ''' the query must return VehicleID, VehicleName, CreatedBy, CreatedDate, Description, Capacity,
    ''' Unit, Driver and Status. The caption only renames the VehicleName column.
    ''' </summary>
    Public Sub ConfigureLookup(ByVal lookUp As LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim ds As DataSet = New DataSet
        _sqlText = query
        _database.FillDataSet(_sqlText, ds)
        lookUp.Properties.DataSource = ds.Tables(0)
        lookUp.Properties.DisplayMember = "VehicleName"
        lookUp.Properties.ValueMember = "VehicleID"
        ' PopulateColumns builds the column list from the new data source, so it must run before
        ' the visibility, caption and width settings that follow.
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("VehicleID").Visible = False
        lookUp.Properties.Columns("CreatedBy").Visible = False
        lookUp.Properties.Columns("CreatedDate").Visible = False
        lookUp.Properties.Columns("VehicleName").Caption = caption
        lookUp.Properties.Columns("Description").Width = 400
        lookUp.Properties.Columns("Capacity").Width = 100
        lookUp.Properties.Columns("Unit").Width = 100
        lookUp.Properties.Columns("Driver").Width = 150
        lookUp.Properties.Columns("Status").Width = 150
        lookUp.Properties.PopupWidth = 900
    End Sub

    Public Sub LoadDefaults()
        ' The role widens or narrows the vehicle list: Admin sees every vehicle of the branch,
        ' Supervisor only active ones, and any other role only active vehicles that are not
        ' assigned.
        Select Case AppSettings.UserRole
            Case "Admin"
                ConfigureLookup(VehicleLookUp, "SELECT * FROM dbo.S_Vehicles WHERE BranchID = " & CStr(AppSettings.BranchId) & " ORDER BY VehicleName", "Vehicle")
            Case "Supervisor"
                ConfigureLookup(VehicleLookUp, "SELECT * FROM dbo.S_Vehicles WHERE Active = 1 AND BranchID = " & CStr(AppSettings.BranchId) & " ORDER BY VehicleName", "Assigned Vehicle")
            Case Else
                ConfigureLookup(VehicleLookUp, "SELECT * FROM dbo.S_Vehicles WHERE Active = 1 AND Assigned = 0 AND BranchID = " & CStr(AppSettings.BranchId) & " ORDER BY VehicleName", "Available Vehicle")
        End Select
        LoadStatusCombo(StatusComboBox, "SELECT * FROM dbo.S_TransportationStatus ORDER BY StatusID")
        ' Stored for WriteSummary, which logs it as the record count.
        _currentId = CountRecords("dbo.T_TransportationRegistrationHD")
        FillComboFromColumn(_filterComboBox, "SELECT DISTINCT Description FROM dbo.S_TransportationFilter WHERE BranchID = " & CStr(AppSettings.BranchId) & " ORDER BY Description")
        LoadLookupData()
        LoadGridData(AppSettings.DefaultFilter, "ORDER BY TransportationRegistrationID DESC")
        ' Leaves the form in browse mode: only New, Export and Close are active, the results grid
        ' is usable and the detail group is locked.
        NewButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        DeleteButton.Enabled = False
        ExportButton.Enabled = True
        CloseButton.Enabled = True
        ResultsGrid.Enabled = True
        DetailsGroupBox.Enabled = False
    End Sub

    Public Sub LoadLookupData()
        Dim ds As DataSet = New DataSet
        _database.FillDataSet("SELECT UserID, AuthUserID, AuthUser FROM dbo.S_AuthUser", ds)
        ' When S_AuthUser returns no rows, the lookup keeps whatever data source it had before.
        If ds.Tables(0).Rows.Count > 0 Then
            AuthUserLookUp.Properties.DataSource = ds.Tables(0)
            AuthUserLookUp.Properties.ValueMember = "UserID"
            AuthUserLookUp.Properties.DisplayMember = "AuthUserID"
        End If
    End Sub

    ''' <summary>
    ''' Fills a new autocomplete source with the first column of every row the query returns,
    ''' replacing any earlier source on the text box. CStr throws on a DBNull value, so that column
    ''' must not contain NULLs.
    ''' </summary>
    Public Sub SetupAutoComplete(ByVal sv As String, ByVal TB As TextBox)
        Dim dss As AutoCompleteStringCollection = New AutoCompleteStringCollection

        Dim Ds As DataSet = New DataSet
        _sqlText = sv
        _database.FillDataSet(_sqlText, Ds)
        For i As Integer = 0 To CInt(Ds.Tables(0).Rows.Count) - 1
            dss.Add(CStr(Ds.Tables(0).Rows(i).Item(0)))
        Next
        TB.AutoCompleteSource = AutoCompleteSource.CustomSource
        TB.AutoCompleteMode = AutoCompleteMode.SuggestAppend

        TB.AutoCompleteCustomSource = dss
    End Sub

    Public Sub BeginEdit()
        ' Opens the detail group for input with _editMode 1, locks the grid and prefills the
        ' vehicle, date and name fields. The filter combo must already hold at least one item,
        ' which LoadDefaults fills, or setting SelectedIndex to 0 throws.
        SetupAutoComplete("SELECT DISTINCT ContactName FROM dbo.T_TransportationRegistrationHD", ContactTextBox)
        DetailsGroupBox.Enabled = True
        ResultsGrid.Enabled = False
        NewButton.Enabled = False
        EditButton.Enabled = False
        SaveButton.Enabled = True
        DeleteButton.Enabled = False
        ExportButton.Enabled = True
        CloseButton.Enabled = True
        _filterComboBox.Enabled = True
        _editMode = 1
        _filterComboBox.SelectedIndex = 0
        _typeComboBox.Enabled = True
        _typeComboBox.SelectedIndex = CInt(AppSettings.DefaultTypeIndex)
        VehicleLookUp.EditValue = ""
        ' If the server date cannot be read, the error is swallowed and the picker keeps its
        ' previous value.
        Try
            DocumentDatePicker.Value = AppSettings.GetServerDate()
        Catch ex As Exception
        End Try
        ' The user name placed here is what SaveRecord sends as @SpecialInstructions unless it is
        ' changed.
        _nameTextBox.Text = AppSettings.UserName
    End Sub

    ''' <summary>
    ''' Gives the same button layout as BeginEdit but sets _editMode to 0 and locks _typeComboBox;
    ''' the vehicle, date, name and autocomplete are left as they were.
    ''' </summary>
    Public Sub ResetEditState()
        DetailsGroupBox.Enabled = True
        ResultsGrid.Enabled = False
        NewButton.Enabled = False
        EditButton.Enabled = False
        SaveButton.Enabled = True
        DeleteButton.Enabled = False
        ExportButton.Enabled = True
        CloseButton.Enabled = True
        _filterComboBox.Enabled = True
        _filterComboBox.SelectedIndex = 0
        _typeComboBox.Enabled = False
        _editMode = 0
    End Sub

End Class

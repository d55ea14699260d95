' Saves a booking held in this form's editors and grids in three stages: SaveRecord sends the
' header values to one stored procedure, walks GridView1 to save qualifying rows, then calls
' SaveSummary and may run follow-up statements. SaveItem sends one GridView1 row to its own
' procedure, and SaveSummary recalculates totals, sends a long list of form, grid and total values
' to another procedure, then runs two statements built as text. All stages share clsDM, so each
' begin/add/execute sequence must finish before the next begins. They also share Mysql, which is
' rebuilt before every DoExecute. Every stage parses Label78's text as the booking number, so the
' header, row and summary calls all refer to the same booking.
Partial Public Class ReportForm5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared data-access object. Each save opens a procedure with BeginStoreProcedure, adds its
    ''' parameters one after another and closes with ExecuteCommand, so parameters for one
    ''' procedure must not be mixed with calls for another.
    ''' </summary>
    Dim clsDM As New DataAccess3
    ''' <summary>
    ''' Holds the text of the most recent ad hoc statement; every use overwrites it just before
    ''' DoExecute, so its value only matters between building and running a statement.
    ''' </summary>
    Dim Mysql As String
    ''' <summary>
    ''' TotalValue1 to TotalValue4 are sent by SaveSummary right after it calls RecalculateTotals,
    ''' so the procedure receives whatever they hold at that moment; as Double fields they start at
    ''' 0.
    ''' </summary>
    Dim TotalValue1 As Double
    Dim TotalValue2 As Double
    Dim TotalValue3 As Double
    Dim TotalValue4 As Double

    ''' <summary>
    ''' Label73's text, parsed as a number, is used as the integer sent with the summary and is
    ''' embedded in every follow-up statement SaveRecord and SaveSummary run.
    ''' </summary>
    Friend Label73 As System.Windows.Forms.Label
    Friend TblVehicleID3 As DevExpress.XtraEditors.LookUpEdit
    Friend TblVehicleID6 As DevExpress.XtraEditors.LookUpEdit
    Friend TblDriverID1 As DevExpress.XtraEditors.LookUpEdit
    ''' <summary>
    ''' When Label59's trimmed text is empty, SaveRecord runs an extra statement followed by another
    ''' summary save.
    ''' </summary>
    Friend Label59 As System.Windows.Forms.Label
    Friend tblWorkingStatus2 As System.Windows.Forms.ComboBox
    Friend tblTDRoutePaths As System.Windows.Forms.TextBox
    Friend tblCusName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its checked state decides whether SaveSummary sends a formatted date or DBNull.
    ''' </summary>
    Friend tblBookingDate As System.Windows.Forms.DateTimePicker
    Friend tblQtyEmptyContainer As System.Windows.Forms.TextBox
    Friend tblQtyPallet As System.Windows.Forms.TextBox
    Friend tblUnitPrice As System.Windows.Forms.TextBox
    Friend tblPrice As System.Windows.Forms.TextBox
    Friend tblIsCancel As System.Windows.Forms.TextBox
    Friend tblNotes As System.Windows.Forms.TextBox
    Friend tblDay As System.Windows.Forms.DateTimePicker
    Friend tblStartTime As System.Windows.Forms.TextBox
    Friend Label78 As System.Windows.Forms.Label
    Friend tblCusOrigin As System.Windows.Forms.TextBox
    Friend tblDeliveryAddress As System.Windows.Forms.TextBox
    Friend tblUnloadTime As System.Windows.Forms.TextBox
    Friend tblSupplier As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Only rows 0 to 4 are read, by position, when SaveSummary builds its parameters.
    ''' </summary>
    Friend GridView_Insurance As DevExpress.XtraGrid.Views.Grid.GridView
    Friend TblVehicleID11 As DevExpress.XtraEditors.LookUpEdit
    Friend TblDriverID As DevExpress.XtraEditors.LookUpEdit

    ''' <summary>
    ''' Saves the booking header, then the grid rows, then the summary. Keep the AddParameter calls
    ''' in their present sequence, because several entries carry no name and can only be told apart
    ''' by their place in the list.
    ''' </summary>
    Public Sub SaveRecord()
        clsDM.BeginStoreProcedure("sp_TranhGiaoVien_Nhom", CommandKind.StoredProcedure)
        ' Label78's text parsed as a number is the booking number, e.g. "1024" gives 1024. The
        ' same value goes to @ConfirmDeliveryOrder below.
        clsDM.AddParameter("@BookingCode", SqlDataType.int, ParseNumber(GetControlText(Label78)), ParamDirection.Input, True)
        clsDM.AddParameter("@CusName", SqlDataType.varchar, TrimText(GetControlText(tblDeliveryAddress)), ParamDirection.Input, True)
        ' The picker's value passes through FormatValue with AppSettings.DateFormat before being
        ' sent as a DateTime parameter, so the text must parse under that format.
        clsDM.AddParameter("@BookStartDate", SqlDataType.DateTime, FormatValue(GetPickerValue(tblDay), AppSettings.DateFormat), ParamDirection.Input, True)
        ' The lookup's edit value goes to @RouteID, while the next line sends its "ID" column as
        ' @RouteName.
        clsDM.AddParameter("@RouteID", SqlDataType.varchar, ToNumber(GetObjectValue(GetEditValue(TblDriverID1))), ParamDirection.Input, True)
        clsDM.AddParameter("@RouteName", SqlDataType.varchar, GetObjectValue(GetLookUpColumnValue(TblDriverID1, "ID")), ParamDirection.Input, True)
        ' Several parameters in this list are sent as fixed empty text or 0 whatever the form
        ' holds, so the procedure always receives the full set.
        clsDM.AddParameter("@RoutePaths", SqlDataType.varchar, "", ParamDirection.Input, True)
        clsDM.AddParameter("@QtyPallet", SqlDataType.int, ToNumber(GetObjectValue(GetEditValue(TblVehicleID6))), ParamDirection.Input, True)
        clsDM.AddParameter("@ExportPort", SqlDataType.int, ToNumber(GetObjectValue(GetEditValue(CategoryLookUp))), ParamDirection.Input, True)
        clsDM.AddParameter("@ImportPort", SqlDataType.int, ToNumber(GetObjectValue(GetEditValue(CustomerLookup))), ParamDirection.Input, True)
        clsDM.AddParameter("@VehicleEmptyID", SqlDataType.int, ToNumber(GetObjectValue(GetEditValue(_lookupCategory))), ParamDirection.Input, True)
        clsDM.AddParameter("@EmptyPoint", SqlDataType.varchar, TrimText(GetControlText(TblVehicleID3)), ParamDirection.Input, True)
        clsDM.AddParameter("@ImportZone", SqlDataType.varchar, TrimText(GetControlText(BranchLookUp)), ParamDirection.Input, True)
        ' This entry has no name and carries the untrimmed text of TblDriverID; its place in the
        ' list is all that identifies it.
        clsDM.AddParameter("", SqlDataType.varchar, GetControlText(TblDriverID), ParamDirection.Input, True)
        clsDM.AddParameter("@UnloadPoint", SqlDataType.varchar, "", ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        clsDM.AddParameter("@ExchangeDistance", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("@UnloadDistance", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("@TotalDistance", SqlDataType.float, 0, ParamDirection.Input, True)
        ' ContactTextBox's numeric value is also sent by SaveSummary and embedded in its first
        ' follow-up statement.
        clsDM.AddParameter("@BridgeFee", SqlDataType.float, ParseNumber(GetControlText(ContactTextBox)), ParamDirection.Input, True)
        clsDM.AddParameter("@TruckPrice", SqlDataType.float, ParseNumber(GetControlText(tblSupplier)), ParamDirection.Input, True)
        clsDM.AddParameter("@BookingTotalPrice", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("@WorkingStatus", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("@BowPrice", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("@DriverName", SqlDataType.varchar, GetControlText(tblWorkingStatus2), ParamDirection.Input, True)
        clsDM.AddParameter("@WoodName", SqlDataType.varchar, GetControlText(TblVehicleID11), ParamDirection.Input, True)
        clsDM.AddParameter("@ContactPerson", SqlDataType.varchar, "", ParamDirection.Input, True)
        clsDM.AddParameter("@Driver_vehicleID", SqlDataType.varchar, "", ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The current user's id from AppSettings is recorded with the header.
        clsDM.AddParameter("@MainDriver", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        clsDM.AddParameter("@OilGas", SqlDataType.varchar, "", ParamDirection.Input, True)
        clsDM.AddParameter("@Puller", SqlDataType.varchar, "", ParamDirection.Input, True)
        clsDM.AddParameter("@OriginPrice", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("@OriginPriceText", SqlDataType.varchar, "", ParamDirection.Input, True)
        clsDM.AddParameter("@NoteBook", SqlDataType.float, ParseNumber(GetControlText(CityTextBox)), ParamDirection.Input, True)
        ' GridView2 is read by fixed row index. Row 1 feeds @vehicleStatusID, row 0 feeds
        ' @VehicleIDInsurance and row 3's VCode feeds @VCode, so that grid must hold those rows in
        ' that order.
        clsDM.AddParameter("@vehicleStatusID", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView2, 1, "vehicleStatusID"))), ParamDirection.Input, True)
        clsDM.AddParameter("@VehicleIDInsurance", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView2, 0, "vehicleStatusID"))), ParamDirection.Input, True)
        clsDM.AddParameter("@VCode", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView2, 3, "VCode"))), ParamDirection.Input, True)
        clsDM.AddParameter("@ContainerSize", SqlDataType.int, ToNumber(GetObjectValue(GetEditValue(BranchLookupEdit))), ParamDirection.Input, True)
        ' DBNull is sent, so the column receives SQL NULL rather than a default date.
        clsDM.AddParameter("@DateOfGoods", SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)
        clsDM.AddParameter("@RoutePoint", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' This repeats the booking number read for @BookingCode.
        clsDM.AddParameter("@ConfirmDeliveryOrder", SqlDataType.int, ParseNumber(GetControlText(Label78)), ParamDirection.Input, True)
        ' The header procedure runs before any row is saved, so the rows below are written for a
        ' booking the header call has already sent.
        clsDM.ExecuteCommand()
        ' With no rows in GridView1 the loop is skipped and only the summary steps run.
        For i As Integer = 0 To GetRowCount(GridView1) - 1
            ' The lookup code is read again on each pass but does not depend on the row. Only "CS"
            ' and "OB" save rows; any other value leaves every row unsaved.
            Dim sailingCode As Object = GetLookUpColumnValue(TblDriverID1, "")
            If IsEqualObject(sailingCode, "CS", False) Then
                ' In the CS branch a row qualifies only when the cell named by
                ' AppSettings.HslColumn converts to a number above 0. For example, a blank cell or
                ' 0 skips the row, while 2.5 saves it.
                If ToNumber(GetObjectValue(GetRowCellValue4(GridView1, i, AppSettings.HslColumn))) > 0 Then
                    ' A row whose Booked cell equals 0 goes to SaveRow with the booking number
                    ' parsed as an integer. Any other value goes to SaveItem for that row.
                    If IsEqualObject(GetRowCellValue4(GridView1, i, "Booked"), 0, False) Then
                        SaveRow(i, ParseInteger(GetControlText(Label78)))
                    Else
                        SaveItem(i)
                    End If
                End If
            ElseIf IsEqualObject(sailingCode, "OB", False) Then
                ' In the OB branch the test depends on AppSettings.CompanyColumn. When it is
                ' exactly "ID", a row qualifies if that cell's trimmed text is not empty, e.g. "
                ' AB12 ". For any other column name, the cell must convert to a number above 0, so
                ' "0" skips the row.
                If CompareStrings(AppSettings.CompanyColumn, "ID", False) = 0 Then
                    If CompareStrings(TrimText(ToStringValue(GetRowCellValue4(GridView1, i, AppSettings.CompanyColumn))), "", False) <> 0 Then
                        ' The same Booked test as the CS branch chooses between SaveRow and
                        ' SaveItem.
                        If IsEqualObject(GetRowCellValue4(GridView1, i, "Booked"), 0, False) Then
                            SaveRow(i, ParseInteger(GetControlText(Label78)))
                        Else
                            SaveItem(i)
                        End If
                    End If
                ElseIf ToNumber(GetObjectValue(GetRowCellValue4(GridView1, i, AppSettings.CompanyColumn))) > 0 Then
                    ' This is the numeric OB case, with the same Booked split.
                    If IsEqualObject(GetRowCellValue4(GridView1, i, "Booked"), 0, False) Then
                        SaveRow(i, ParseInteger(GetControlText(Label78)))
                    Else
                        SaveItem(i)
                    End If
                End If
            End If
        Next
        ' Label73's text is parsed, passed through RoundNumber, then narrowed with CInt. A value
        ' outside the Integer range makes CInt throw OverflowException before the summary is
        ' saved.
        SaveSummary(CInt(RoundNumber(ParseNumber(GetControlText(Label73)))))
        ' This runs only when Label59's trimmed text is empty, and only after the summary above
        ' has been saved.
        If CompareStrings(TrimText(GetControlText(Label59)), "", False) = 0 Then
            ' The statement text embeds Label73's number converted by NumberToText.
            Mysql = JoinStrings("", NumberToText(ParseNumber(GetControlText(Label73))), "")
            clsDM.DoExecute(Mysql)
            SaveSummary()
        End If
        ' This check is independent of the Label59 one, so both follow-up blocks can run in one
        ' save.
        If CompareStrings(TrimText(GetControlText(PhoneCaptionLabel)), "", False) = 0 Then
            Mysql = JoinStrings("", NumberToText(ParseNumber(GetControlText(Label73))), "")
            clsDM.DoExecute(Mysql)
            ' SaveDetail runs only after its own statement has executed.
            SaveDetail()
        End If
    End Sub

    ''' <summary>
    ''' Sends the cells of one GridView1 row to a stored procedure, tagged with the booking number
    ''' from Label78. SaveRecord calls it for rows that qualify and whose Booked cell is not 0. The
    ''' row index must be valid for GridView1.
    ''' </summary>
    Public Sub SaveItem(ByVal row As Integer)
        clsDM.BeginStoreProcedure("sp_Driver_Vehicle_Nhom", CommandKind.StoredProcedure)
        clsDM.AddParameter("@BookingCode", SqlDataType.int, ParseNumber(GetControlText(Label78)), ParamDirection.Input, True)
        ' Text cells are trimmed before sending, while numeric cells go through ToNumber, so text
        ' and numbers are normalised differently.
        clsDM.AddParameter("@VehicleCode", SqlDataType.varchar, TrimText(ToStringValue(GetRowCellValue4(GridView1, row, "ID"))), ParamDirection.Input, True)
        clsDM.AddParameter("@HSL", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, "fHsl"))), ParamDirection.Input, True)
        clsDM.AddParameter("@DriverCode1", SqlDataType.varchar, TrimText(ToStringValue(GetRowCellValue4(GridView1, row, "ID1"))), ParamDirection.Input, True)
        ' A run of entries with no name follows, each read from a cell of the same row. Their
        ' meaning rests only on their place in the list, so insert new entries around them with
        ' care.
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.varchar, TrimText(ToStringValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.varchar, TrimText(ToStringValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        ' When the cell is Nothing, DBNull is sent instead, so the column gets SQL NULL rather
        ' than a default date. The same pattern repeats for the other date entries.
        clsDM.AddParameter("@GoingStartDate", SqlDataType.DateTime, GetObjectValue(IfValue(GetRowCellValue4(GridView1, row, "") Is Nothing, System.DBNull.Value, GetObjectValue(GetRowCellValue4(GridView1, row, "")))), ParamDirection.Input, True)
        ' Times are sent as trimmed text, not as part of a DateTime.
        clsDM.AddParameter("@GoingStartTime", SqlDataType.varchar, TrimText(ToStringValue(GetRowCellValue4(GridView1, row, "GoingStartTime"))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.DateTime, GetObjectValue(IfValue(GetRowCellValue4(GridView1, row, "") Is Nothing, System.DBNull.Value, GetObjectValue(GetRowCellValue4(GridView1, row, "")))), ParamDirection.Input, True)
        clsDM.AddParameter("@ComingStartDate", SqlDataType.DateTime, GetObjectValue(IfValue(GetRowCellValue4(GridView1, row, "") Is Nothing, System.DBNull.Value, GetObjectValue(GetRowCellValue4(GridView1, row, "")))), ParamDirection.Input, True)
        clsDM.AddParameter("@ComingStartTime", SqlDataType.varchar, TrimText(ToStringValue(GetRowCellValue4(GridView1, row, "ComingStartTime"))), ParamDirection.Input, True)
        clsDM.AddParameter("@ComingEndTime", SqlDataType.varchar, TrimText(ToStringValue(GetRowCellValue4(GridView1, row, "ComingEndTime"))), ParamDirection.Input, True)
        clsDM.AddParameter("@DepartureLocation", SqlDataType.varchar, TrimText(ToStringValue(GetRowCellValue4(GridView1, row, "DepartureLocation"))), ParamDirection.Input, True)
        clsDM.AddParameter("@TransitPoint1", SqlDataType.varchar, TrimText(ToStringValue(GetRowCellValue4(GridView1, row, "TransitPoint1"))), ParamDirection.Input, True)
        clsDM.AddParameter("@TransitPoint2", SqlDataType.varchar, TrimText(ToStringValue(GetRowCellValue4(GridView1, row, "TransitPoint2"))), ParamDirection.Input, True)
        clsDM.AddParameter("@EndPoint", SqlDataType.varchar, TrimText(ToStringValue(GetRowCellValue4(GridView1, row, "EndPoint"))), ParamDirection.Input, True)
        ' The distances for each leg and the total are taken from the grid as they stand. Nothing
        ' here recomputes TotalDistance from Distance1 to Distance3, so a mismatch in the grid
        ' reaches the database unchanged.
        clsDM.AddParameter("@Distance1", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, "Distance1"))), ParamDirection.Input, True)
        clsDM.AddParameter("@Distance2", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, "Distance2"))), ParamDirection.Input, True)
        clsDM.AddParameter("@Distance3", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, "Distance3"))), ParamDirection.Input, True)
        clsDM.AddParameter("@TotalDistance", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, "TotalDistance"))), ParamDirection.Input, True)
        clsDM.AddParameter("@TruckDistanceLoss", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("@BridgeFee", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, "BridgeFee"))), ParamDirection.Input, True)
        clsDM.AddParameter("@FuelFee", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, "FuelFee"))), ParamDirection.Input, True)
        clsDM.AddParameter("@AdditionalFees", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, "AdditionalFees"))), ParamDirection.Input, True)
        ' TotalFee is likewise read from the grid and is not summed from the bridge, fuel and
        ' additional fees above.
        clsDM.AddParameter("@TotalFee", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, "TotalFee"))), ParamDirection.Input, True)
        clsDM.AddParameter("@SummaryFee", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.DateTime, GetObjectValue(IfValue(GetRowCellValue4(GridView1, row, "") Is Nothing, System.DBNull.Value, GetObjectValue(GetRowCellValue4(GridView1, row, "")))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.int, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.varchar, TrimText(ToStringValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.varchar, TrimText(ToStringValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.int, ToNumber(GetObjectValue(GetRowCellValue4(GridView1, row, ""))), ParamDirection.Input, True)
        ' Each call executes once, so a booking with n rows routed here makes n procedure calls.
        clsDM.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Recalculates the totals, then saves the booking summary through one long stored-procedure
    ''' call, then runs two statements built as text. Parameter order matters here as elsewhere,
    ''' because most entries carry no name.
    ''' </summary>
    Public Sub SaveSummary(ByVal bookingId As Integer)
        ' This must stay before the parameter list, because the TotalValue fields sent further
        ' down are read only after it runs.
        RecalculateTotals()
        clsDM.BeginStoreProcedure("", CommandKind.StoredProcedure)
        clsDM.AddParameter("", SqlDataType.int, ParseNumber(GetControlText(NameTextBox)), ParamDirection.Input, True)
        ' DeliveryDatePicker's value is formatted with AppSettings.DateFormat, the same way as the
        ' header date.
        clsDM.AddParameter("", SqlDataType.DateTime, FormatValue(GetPickerValue(DeliveryDatePicker), AppSettings.DateFormat), ParamDirection.Input, True)
        clsDM.AddParameter("@ConfirmDeliveryOrder", SqlDataType.int, ParseNumber(GetControlText(Label78)), ParamDirection.Input, True)
        ' These lookup values repeat the ones SaveRecord sent with the header, so the header and
        ' summary stay consistent for the same form state.
        clsDM.AddParameter("", SqlDataType.int, ToNumber(GetObjectValue(GetEditValue(TblDriverID1))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.int, ToNumber(GetObjectValue(GetEditValue(TblVehicleID6))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.int, ToNumber(GetObjectValue(GetEditValue(CategoryLookUp))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.int, ToNumber(GetObjectValue(GetEditValue(CustomerLookup))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.int, ToNumber(GetObjectValue(GetEditValue(_lookupCategory))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.varchar, TrimText(GetControlText(TblVehicleID3)), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.varchar, TrimText(GetControlText(BranchLookUp)), ParamDirection.Input, True)
        ' The fixed value 15 is sent twice whatever the form holds.
        clsDM.AddParameter("", SqlDataType.int, 15, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.int, 15, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ParseNumber(GetControlText(CityTextBox)), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ParseNumber(GetControlText(tblSupplier)), ParamDirection.Input, True)
        ' GridView_Insurance rows 0 to 4 are read by position, with fixed zeros in between. The
        ' same sequence repeats just below, so both groups receive identical values.
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView_Insurance, 0, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView_Insurance, 1, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView_Insurance, 2, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView_Insurance, 3, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView_Insurance, 4, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        ' CreatedTextBox's number separates the two identical GridView_Insurance groups.
        clsDM.AddParameter("", SqlDataType.float, ParseNumber(GetControlText(CreatedTextBox)), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView_Insurance, 0, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView_Insurance, 1, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView_Insurance, 2, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView_Insurance, 3, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView_Insurance, 4, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        ' Text boxes are parsed as numbers before sending, so the text in each one must parse for
        ' a meaningful value.
        clsDM.AddParameter("", SqlDataType.float, ParseNumber(GetControlText(tblNotes)), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ParseNumber(GetControlText(tblStartTime)), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ParseNumber(GetControlText(tblIsCancel)), ParamDirection.Input, True)
        ' A long block of fixed zeros keeps the parameter count and positions the procedure
        ' expects.
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        ' GridView2 rows 0 to 4 are read by position twice, separated by EmailTextBox's number, in
        ' the same way as the GridView_Insurance groups.
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView2, 0, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView2, 1, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView2, 2, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView2, 3, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView2, 4, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ParseNumber(GetControlText(EmailTextBox)), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView2, 0, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView2, 1, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView2, 2, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView2, 3, ""))), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ToNumber(GetObjectValue(GetRowCellValue4(GridView2, 4, ""))), ParamDirection.Input, True)
        ' More form text boxes are parsed into numbers, including ContactTextBox again.
        clsDM.AddParameter("", SqlDataType.float, ParseNumber(GetControlText(tblPrice)), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ParseNumber(GetControlText(ContactTextBox)), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ParseNumber(GetControlText(tblUnitPrice)), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ParseNumber(GetControlText(tblUnloadTime)), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ParseNumber(GetControlText(tblCusOrigin)), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ParseNumber(GetControlText(BatchTextBox)), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, ParseNumber(GetControlText(LotTextBox)), ParamDirection.Input, True)
        ' These are the totals set up before the parameter list. An empty-text entry sits between
        ' the first and second.
        clsDM.AddParameter("", SqlDataType.float, TotalValue1, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, TotalValue2, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, TotalValue3, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, TotalValue4, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("@Distance2", SqlDataType.float, 0, ParamDirection.Input, True)
        ' The current user's id is recorded with the summary too.
        clsDM.AddParameter("", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        ' Exactly one entry is added on either branch, so the positions of all later parameters
        ' stay the same whether or not the date box is checked. Unchecked sends SQL NULL.
        If IsChecked(tblBookingDate) Then
            clsDM.AddParameter("", SqlDataType.DateTime, FormatValue(GetPickerValue(tblBookingDate), AppSettings.DateFormat), ParamDirection.Input, True)
        Else
            clsDM.AddParameter("", SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)
        End If
        clsDM.AddParameter("", SqlDataType.varchar, TrimText(GetControlText(tblCusName)), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.varchar, TrimText(GetControlText(tblTDRoutePaths)), ParamDirection.Input, True)
        clsDM.AddParameter("@OilGas", SqlDataType.varchar, "", ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.int, ToNumber(GetObjectValue(GetEditValue(BranchLookupEdit))), ParamDirection.Input, True)
        ' These two are sent as nvarchar while most other text is varchar.
        clsDM.AddParameter("", SqlDataType.nvarchar, TrimText(GetControlText(tblQtyPallet)), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.nvarchar, TrimText(GetControlText(tblQtyEmptyContainer)), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.varchar, TrimText(GetControlText(NameTextBox)), ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        clsDM.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        ' Label73's parsed number closes the list as an int.
        clsDM.AddParameter("", SqlDataType.int, ParseNumber(GetControlText(Label73)), ParamDirection.Input, True)
        ' The summary procedure runs before either text statement below is built.
        clsDM.ExecuteCommand()
        ' Builds one statement from numeric form values turned into text and two trimmed texts. In
        ' those two texts each single quote is doubled, so "O'Neil" is embedded as "O''Neil". The
        ' pieces are joined in array order, ending with the booking number.
        Mysql = ConcatStrings(New String() {"", NumberToText(ParseNumber(GetControlText(ContactTextBox))), "", NumberToText(ParseNumber(GetControlText(tblSupplier))), "", NumberToText(ParseNumber(GetControlText(CityTextBox))), "", NumberToText(ToNumber(GetObjectValue(GetEditValue(TblVehicleID6)))), "", NumberToText(ToNumber(GetObjectValue(GetEditValue(CategoryLookUp)))), "", NumberToText(ToNumber(GetObjectValue(GetEditValue(CustomerLookup)))), "", NumberToText(ToNumber(GetObjectValue(GetEditValue(_lookupCategory)))), "", Replace(TrimText(GetControlText(TblVehicleID3)), "'", "''"), "", Replace(TrimText(GetControlText(BranchLookUp)), "'", "''"), "", NumberToString(AppSettings.UserId), "", NumberToText(ParseNumber(GetControlText(Label78)))})
        clsDM.DoExecute(Mysql)
        ' Collects the ID of each GridView1 row that passes the cell test, with single quotes
        ' doubled. The first ID starts the list and later IDs are appended to it.
        Dim vehicleCodes As String = ""
        For i As Integer = 0 To GetRowCount(GridView1) - 1
            If IsNotEqual(GetRowCellValue4(GridView1, i, ""), "", False) Then
                ' For IDs "A1" then "B'2", the list starts as "A1", and "B''2" is appended on the
                ' second qualifying row.
                vehicleCodes = If(CompareStrings(vehicleCodes, "", False) <> 0, ToStringValue(ConcatObjects(ConcatText(vehicleCodes, ""), Replace(ToStringValue(GetRowCellValue4(GridView1, i, "ID")), "'", "''"))), Replace(ToStringValue(GetRowCellValue4(GridView1, i, "ID")), "'", "''"))
            End If
        Next
        ' The collected list and Label73's number are combined into the final statement, which
        ' runs after the per-row codes have been gathered.
        Mysql = ConcatFour("", vehicleCodes, "", NumberToText(ParseNumber(GetControlText(Label73))))
        clsDM.DoExecute(Mysql)
    End Sub

End Class

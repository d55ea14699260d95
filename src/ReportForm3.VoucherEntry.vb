' Saves the entry held in this form, with detail rows taken from the grid grdDet and header values
' taken from text boxes, labels, the supplier lookup and the date picker. SaveEntry runs the whole
' sequence. It calls SaveRecord and SaveDetailRows, then keeps the tblGVT_170 row for this master
' number, type and period in step with ReviewTextBox: it inserts through UpdateRecord, updates the
' row in place, or deletes it. When VolumeLabel reads "Y", it replaces a second tblGVT_170 row
' through InsertRecord, and for the TRIP type it also updates counters and detail lines. The
' numbers read back by InsertRecord and UpdateRecord are kept in _entryNo and _updateNo, which
' outlive a single save and are finally written onto the tblGVT_173 row.
Partial Public Class ReportForm3
    Inherits Form

    ''' <summary>
    ''' Set by UpdateRecord from a read-back of tblGVT_170. It keeps its last value on this form
    ''' instance, so a save that does not call UpdateRecord writes the previous number (0 if none)
    ''' into fld_UpdateNo_n.
    ''' </summary>
    Private _updateNo As Integer
    ''' <summary>
    ''' These three values are written to fld_LinkNo1_n to fld_LinkNo3_n in the last step of
    ''' SaveEntry.
    ''' </summary>
    Private _linkNo1 As Integer
    Private _linkNo2 As Integer
    Private _linkNo3 As Integer
    ''' <summary>
    ''' Set by InsertRecord. SaveEntry tests it for 0 to choose between a broad delete and a delete
    ''' of just this numbered row, and then stores it on the tblGVT_173 row.
    ''' </summary>
    Private _entryNo As Integer
    Friend dtpDate As DateTimePicker
    Friend txtTripNo As TextBox
    Friend ModeComboBox As ComboBox
    Friend txtNewRefNo As TextBox
    Friend grdDet As DevExpress.XtraGrid.Views.Grid.GridView
    Friend lookSupplier As DevExpress.XtraEditors.LookUpEdit

#Region "User Defined Functions"

    ''' <summary>
    ''' Writes the grid's selected rows to the database for the given master number, with one
    ''' stored-procedure call per selected row followed by a timestamp update on that row's
    ''' tblGVT_174 lines.
    ''' </summary>
    Public Sub SaveDetailRows(ByVal masterNo As Integer)
        ' In mode 0, the existing lines are cleared first. The delete loop covers every grid row,
        ' selected or not, but only selected rows are added back below, so an unselected row's old
        ' tblGVT_174 lines are removed for good.
        If _editMode = 0 Then
            For intCount As Integer = 0 To grdDet.RowCount - 1
                ' CStr of an empty cell gives "", and CDbl("") throws, so every grid row needs a
                ' numeric fld_No before this loop can finish.
                _sqlText = "Delete from tblGVT_174 Where fld_OrderNo_n = " & CDbl(CStr(grdDet.GetRowCellValue(intCount, "fld_No")))
                _database.Execute(_sqlText)
            Next
            ' The tblGVT_173 row keyed by the master number is removed only in mode 0, after all
            ' its detail lines have been deleted.
            _sqlText = "Delete from tblGVT_173 Where fld_No = " & masterNo
            _database.Execute(_sqlText)
        End If
        For intCount As Integer = 0 To grdDet.RowCount - 1
            ' The check is a late-bound comparison with True, so an empty (Nothing) select cell
            ' counts as not selected and the row is skipped.
            If grdDet.GetRowCellValue(intCount, "fld_Select") = True Then

                ' Each selected row builds a fresh parameter set on the shared command and runs it
                ' at DBProcCommExec. Most parameters are fixed zeros or empty strings, and only
                ' distance, price, reference, vehicle and size fields come from the grid.
                _database.DBCommandSet("spGVT_05", CommandKind.StoredProcedure)
                _database.DBParamAdd("@MasterNo", SqlDataType.int, masterNo, ParamDirection.Input, True)
                _database.DBParamAdd("@InvType", SqlDataType.int, AppSettings.TransactionType, ParamDirection.Input, True)
                _database.DBParamAdd("@ItmCnt", SqlDataType.float, 1, ParamDirection.Input, True)
                _database.DBParamAdd("@DriverNm", SqlDataType.varchar, "", ParamDirection.Input, True)
                _database.DBParamAdd("@DriverSal", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@HlpNm", SqlDataType.varchar, "", ParamDirection.Input, True)
                _database.DBParamAdd("@HelperSal", SqlDataType.float, 0, ParamDirection.Input, True)

                ' Price mode "1" or "3" sends the row's fld_KM as @DistKM, and mode "2" sends
                ' fld_KG as @DistKG. Any other mode adds neither parameter.
                Select Case AppSettings.PriceMode
                    Case "1", "3"
                        _database.DBParamAdd("@DistKM", SqlDataType.float, CDbl(CStr(grdDet.GetRowCellValue(intCount, "fld_KM"))), ParamDirection.Input, True)

                    Case "2"
                        _database.DBParamAdd("@DistKG", SqlDataType.float, CDbl(CStr(grdDet.GetRowCellValue(intCount, "fld_KG"))), ParamDirection.Input, True)
                End Select

                _database.DBParamAdd("@Dest", SqlDataType.varchar, "", ParamDirection.Input, True)
                _database.DBParamAdd("@DestName", SqlDataType.varchar, "", ParamDirection.Input, True)
                _database.DBParamAdd("@Photo", SqlDataType.img, DBNull.Value, ParamDirection.Input, True)
                ' The row's fld_No is sent as @Ord_No. The same number is matched against
                ' fld_OrderNo_n in the deletes above and in the timestamp update below.
                _database.DBParamAdd("@Ord_No", SqlDataType.int, CDbl(CStr(grdDet.GetRowCellValue(intCount, "fld_No"))), ParamDirection.Input, True)
                _database.DBParamAdd("@CusOrd_No", SqlDataType.int, CDbl(CStr(grdDet.GetRowCellValue(intCount, "fld_OrderNo"))), ParamDirection.Input, True)
                _database.DBParamAdd("@DtlStatus", SqlDataType.int, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@UVATAmt", SqlDataType.float, 0, ParamDirection.Input, True)
                ' Both branches send fld_Price as @UAmt. For a price mode other than "1", "2" or
                ' "3", no @UAmt parameter is added at all.
                Select Case AppSettings.PriceMode
                    Case "1", "3"
                        _database.DBParamAdd("@UAmt", SqlDataType.float, CDbl(CStr(grdDet.GetRowCellValue(intCount, "fld_Price"))), ParamDirection.Input, True)

                    Case "2"
                        _database.DBParamAdd("@UAmt", SqlDataType.float, CDbl(CStr(grdDet.GetRowCellValue(intCount, "fld_Price"))), ParamDirection.Input, True)
                End Select
                _database.DBParamAdd("@CelAmt", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@CelVT", SqlDataType.float, 0, ParamDirection.Input, True)
                ' The currency type is the combo box's selected value, passed as text to an int
                ' parameter, so an empty selection passes "".
                _database.DBParamAdd("@CurType", SqlDataType.int, CStr(ModeComboBox.SelectedValue), ParamDirection.Input, True)
                _database.DBParamAdd("@Dis", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@Freight", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@AddCost", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@InsurCost", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@Vat", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@UVat", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@NBT", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@SCharge", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@CDis", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@CFreight", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@CAddCost", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@CInsurCost", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@CVat", SqlDataType.varchar, "", ParamDirection.Input, True)
                _database.DBParamAdd("@LocalPrice", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@FOBPrice", SqlDataType.float, 0, ParamDirection.Input, True)
                ' IIf evaluates both of its arguments, so CStr of the cell runs even when the test
                ' is true. The guard only replaces Nothing with an empty string.
                _database.DBParamAdd("@VehicleNo", SqlDataType.varchar, CStr(IIf(grdDet.GetRowCellValue(intCount, "fld_VehNo") Is Nothing, "", CStr(grdDet.GetRowCellValue(intCount, "fld_VehNo")))), ParamDirection.Input, True)
                _database.DBParamAdd("@BookRefCode", SqlDataType.varchar, CStr(IIf(grdDet.GetRowCellValue(intCount, "fld_RefNo") Is Nothing, "", CStr(grdDet.GetRowCellValue(intCount, "fld_RefNo")))), ParamDirection.Input, True)
                _database.DBParamAdd("@VehName", SqlDataType.varchar, "", ParamDirection.Input, True)
                _database.DBParamAdd("@VehDOC", SqlDataType.varchar, "", ParamDirection.Input, True)
                _database.DBParamAdd("@CusRefCode", SqlDataType.varchar, "", ParamDirection.Input, True)
                _database.DBParamAdd("@CusLNCode", SqlDataType.varchar, "", ParamDirection.Input, True)
                _database.DBParamAdd("@CusCht", SqlDataType.varchar, "", ParamDirection.Input, True)
                _database.DBParamAdd("@CusRMK", SqlDataType.varchar, "", ParamDirection.Input, True)
                ' CellToDouble is used for length and breadth, so a DBNull or blank cell becomes 0
                ' here. The IIf pattern used for the other size fields only replaces Nothing with
                ' 0.
                _database.DBParamAdd("@Length", SqlDataType.float, CellToDouble(intCount, "fld_Length"), ParamDirection.Input, True)
                _database.DBParamAdd("@Breadth", SqlDataType.float, CellToDouble(intCount, "fld_Breadth"), ParamDirection.Input, True)
                _database.DBParamAdd("@Height", SqlDataType.float, CStr(IIf(grdDet.GetRowCellValue(intCount, "fld_Hight") Is Nothing, 0, CStr(grdDet.GetRowCellValue(intCount, "fld_Hight")))), ParamDirection.Input, True)
                _database.DBParamAdd("@CBM", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@Length_F", SqlDataType.float, CStr(IIf(grdDet.GetRowCellValue(intCount, "fld_Length_F") Is Nothing, 0, CStr(grdDet.GetRowCellValue(intCount, "fld_Length_F")))), ParamDirection.Input, True)
                _database.DBParamAdd("@Breadth_F", SqlDataType.float, CStr(IIf(grdDet.GetRowCellValue(intCount, "fld_Breadth_F") Is Nothing, 0, CStr(grdDet.GetRowCellValue(intCount, "fld_Breadth_F")))), ParamDirection.Input, True)
                _database.DBParamAdd("@Height_F", SqlDataType.float, CStr(IIf(grdDet.GetRowCellValue(intCount, "fld_Height_F") Is Nothing, 0, CStr(grdDet.GetRowCellValue(intCount, "fld_Height_F")))), ParamDirection.Input, True)
                _database.DBParamAdd("@CBM_F", SqlDataType.float, CStr(IIf(grdDet.GetRowCellValue(intCount, "fld_CBM_F") Is Nothing, 0, CStr(grdDet.GetRowCellValue(intCount, "fld_CBM_F")))), ParamDirection.Input, True)
                _database.DBParamAdd("@Pallet", SqlDataType.float, CStr(IIf(grdDet.GetRowCellValue(intCount, "fld_Pallet") Is Nothing, 0, CStr(grdDet.GetRowCellValue(intCount, "fld_Pallet")))), ParamDirection.Input, True)
                _database.DBParamAdd("@NoOfPkt", SqlDataType.float, CStr(IIf(grdDet.GetRowCellValue(intCount, "fld_NoOfPkt") Is Nothing, 0, CStr(grdDet.GetRowCellValue(intCount, "fld_NoOfPkt")))), ParamDirection.Input, True)
                _database.DBParamAdd("@NoOfItm", SqlDataType.float, CStr(IIf(grdDet.GetRowCellValue(intCount, "fld_NoOfItm") Is Nothing, 0, CStr(grdDet.GetRowCellValue(intCount, "fld_NoOfItm")))), ParamDirection.Input, True)
                _database.DBParamAdd("@ActWT", SqlDataType.float, CStr(IIf(grdDet.GetRowCellValue(intCount, "fld_ActWT") Is Nothing, 0, CStr(grdDet.GetRowCellValue(intCount, "fld_ActWT")))), ParamDirection.Input, True)
                _database.DBParamAdd("@Kooriar", SqlDataType.varchar, "", ParamDirection.Input, True)
                _database.DBParamAdd("@Foc", SqlDataType.float, CStr(IIf(grdDet.GetRowCellValue(intCount, "fld_FOC") Is Nothing, 0, CStr(grdDet.GetRowCellValue(intCount, "fld_FOC")))), ParamDirection.Input, True)
                _database.DBParamAdd("@Check_Amt", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@CheckRemark", SqlDataType.varchar, "", ParamDirection.Input, True)
                _database.DBParamAdd("@Check_Pcs1", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@Check_Pcs2", SqlDataType.float, 0, ParamDirection.Input, True)
                _database.DBParamAdd("@Sin", SqlDataType.int, 0, ParamDirection.Input, True)

                ' Runs the procedure for this row before the timestamp update, so the update
                ' reaches lines the procedure has just written under this order number.
                _database.DBProcCommExec()

                ' The timestamp combines the configured SQL date format with " HH:mm:ss", which
                ' gives the date followed by the 24-hour time of the save. Val returns 0 for
                ' non-numeric text.
                _sqlText = "Update tblGVT_174 Set fld_UpdDate_d = '" & DateTime.Now.ToString(AppSettings.SqlDateFormat & " HH:mm:ss") & "' Where fld_OrderNo_n = " & Val(grdDet.GetRowCellValue(intCount, "fld_No"))
                _database.Execute(_sqlText)

            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads one cell of grdDet as a Double. Empty cells become 0, for example "  " gives 0 and
    ''' "12.5" gives 12.5. Text that is not numeric still makes CDbl throw.
    ''' </summary>
    Private Function CellToDouble(ByVal rowHandle As Integer, ByVal fieldName As String) As Double
        Dim cellValue As Object = grdDet.GetRowCellValue(rowHandle, fieldName)
        ' Nothing, DBNull and whitespace-only text are all caught before conversion, so CStr never
        ' sees a DBNull here.
        If cellValue Is Nothing OrElse IsDBNull(cellValue) OrElse Trim(CStr(cellValue)) = "" Then Return 0
        Return CDbl(CStr(cellValue))
    End Function

    ''' <summary>
    ''' Adds a new tblGVT_170 row for the master number under the given type and reference text,
    ''' then records the number it was stored under in _entryNo.
    ''' </summary>
    Public Sub InsertRecord(ByVal masterNo As Integer, ByVal refType As Integer, ByVal refText As String, ByVal dateFilter As String)
        Dim MstNo As Integer = 0

        ' dateFilter already starts with " and", so it can be spliced straight between the two
        ' conditions. If the current highest fld_No for this type, period and company is 41, MstNo
        ' becomes 42, and with no rows isnull gives 0, so MstNo becomes 1.
        _sqlText = "Select isnull(max(fld_No),0)+1 from tblGVT_170 Where fld_DType_n = " & refType & " " & dateFilter & " and fld_Sin_n = " & AppSettings.CompanyId
        MstNo = CInt(_database.ExecuteScaler(_sqlText))

        ' The master number goes in as @RType. SaveEntry later finds and deletes this row by that
        ' value together with fld_DType_n.
        _database.DBCommandSet("spGVT_170", CommandKind.StoredProcedure)
        _database.DBParamAdd("@DOC_FROM", SqlDataType.DateTime, Format(dtpDate.Value, AppSettings.DbDateFormat), ParamDirection.Input, True)
        _database.DBParamAdd("@Date", SqlDataType.DateTime, Format(dtpDate.Value, AppSettings.DbDateFormat), ParamDirection.Input, True)
        _database.DBParamAdd("@DType", SqlDataType.int, refType, ParamDirection.Input, True)
        _database.DBParamAdd("@No", SqlDataType.int, MstNo, ParamDirection.Input, True)
        _database.DBParamAdd("@RType", SqlDataType.int, masterNo, ParamDirection.Input, True)
        ' UnitTextBox feeds both @Van_Lorry_No and @OTS_To, with Val turning empty or non-numeric
        ' text into 0. The branch id goes in as @OTS_from.
        _database.DBParamAdd("@Van_Lorry_No", SqlDataType.float, Val(UnitTextBox.Text), ParamDirection.Input, True)
        _database.DBParamAdd("@OTS_from", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        _database.DBParamAdd("@OTS_To", SqlDataType.float, Val(UnitTextBox.Text), ParamDirection.Input, True)
        ' The supplier lookup must hold a value. An empty EditValue gives CStr "" and CDbl throws
        ' before the procedure runs.
        _database.DBParamAdd("@Cus_ID", SqlDataType.int, CDbl(CStr(lookSupplier.EditValue)), ParamDirection.Input, True)
        _database.DBParamAdd("@OTS_Amt", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        _database.DBParamAdd("@UserName", SqlDataType.varchar, Trim(ContactTextBox.Text), ParamDirection.Input, True)
        _database.DBParamAdd("@RefType", SqlDataType.varchar, "REF", ParamDirection.Input, True)
        _database.DBParamAdd("@RefNo", SqlDataType.varchar, refText, ParamDirection.Input, True)
        _database.DBParamAdd("@Status", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.DBParamAdd("@Flag", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.DBParamAdd("@MachineName", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _database.DBParamAdd("@EntryTime", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DbDateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        _database.DBParamAdd("@EntryUser", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        ' The text is "Start Time  ", then the trimmed new reference number, two spaces, and the
        ' picker date in display format.
        _database.DBParamAdd("@BillUpdate_User", SqlDataType.varchar, "Start Time  " + Trim(txtNewRefNo.Text) + "  " + Format(dtpDate.Value, AppSettings.DisplayDateFormat), ParamDirection.Input, True)
        _database.DBParamAdd("@AuditUser", SqlDataType.varchar, "  ", ParamDirection.Input, True)
        _database.DBParamAdd("@Sin", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        _database.DBParamAdd("@AuditTime", SqlDataType.varchar, "", ParamDirection.Input, True)

        _database.DBProcCommExec()

        ' Reads back the highest fld_No this user has for the type and company within the period.
        ' SaveEntry later deletes by that number and stores it on the master row.
        _sqlText = "Select max(fld_No) from tblGVT_170 Where fld_Sin_n = " & AppSettings.CompanyId & " and fld_DType_n = " & refType & " and fld_EntryUser_v = '" & AppSettings.UserName & "'" & dateFilter
        _entryNo = CInt(_database.ExecuteScaler(_sqlText))

    End Sub

    ''' <summary>
    ''' Inserts a tblGVT_170 row for the current type through spCF_VC_03, shows the number it
    ''' assigned, and stores the read-back fld_No in _updateNo. The invType and invNo arguments are
    ''' not read.
    ''' </summary>
    Public Sub UpdateRecord(ByVal masterNo As Integer, ByVal invType As String, ByVal invNo As String)
        ' The count for the current type becomes both @No and the text of @RefNo, and it is the
        ' number shown to the user at the end.
        Dim newRefNo As Integer = CountMatchingRows(_currentId)
        _database.DBCommandSet("spCF_VC_03", CommandKind.StoredProcedure)
        _database.DBParamAdd("@DOC_FROM", SqlDataType.DateTime, Format(dtpDate.Value, AppSettings.DbDateFormat), ParamDirection.Input, True)
        _database.DBParamAdd("@Date", SqlDataType.DateTime, Format(dtpDate.Value, AppSettings.DbDateFormat), ParamDirection.Input, True)
        _database.DBParamAdd("@DType", SqlDataType.int, _currentId, ParamDirection.Input, True)
        _database.DBParamAdd("@No", SqlDataType.int, newRefNo, ParamDirection.Input, True)
        _database.DBParamAdd("@RType", SqlDataType.int, masterNo, ParamDirection.Input, True)
        _database.DBParamAdd("@Van_Lorry_No", SqlDataType.float, Val(ReviewTextBox.Text), ParamDirection.Input, True)
        ' The field mapping differs from InsertRecord: here the supplier goes in as @OTS_from,
        ' CodeLabel as @Cus_ID, and ReviewTextBox fills both @Van_Lorry_No and @OTS_To.
        ' SaveEntry's in-place update writes the same columns from the same controls.
        _database.DBParamAdd("@OTS_from", SqlDataType.int, CDbl(CStr(lookSupplier.EditValue)), ParamDirection.Input, True)
        _database.DBParamAdd("@OTS_To", SqlDataType.float, Val(ReviewTextBox.Text), ParamDirection.Input, True)
        _database.DBParamAdd("@Cus_ID", SqlDataType.int, Val(CodeLabel.Text), ParamDirection.Input, True)
        _database.DBParamAdd("@UserName", SqlDataType.varchar, Trim(FilterTextBox.Text), ParamDirection.Input, True)
        _database.DBParamAdd("@RefType", SqlDataType.varchar, "REF", ParamDirection.Input, True)
        _database.DBParamAdd("@RefNo", SqlDataType.varchar, newRefNo, ParamDirection.Input, True)
        _database.DBParamAdd("@Status", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.DBParamAdd("@Flag", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.DBParamAdd("@PayMode", SqlDataType.varchar, "CASH", ParamDirection.Input, True)
        _database.DBParamAdd("@DeptCode", SqlDataType.float, Val(DepartmentTextBox.Text), ParamDirection.Input, True)
        _database.DBParamAdd("@ExRate", SqlDataType.float, "1", ParamDirection.Input, True)
        _database.DBParamAdd("@Discount", SqlDataType.float, "0", ParamDirection.Input, True)
        _database.DBParamAdd("@Remark", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.DBParamAdd("@CurType", SqlDataType.int, "1", ParamDirection.Input, True)
        _database.DBParamAdd("@PayType", SqlDataType.int, "0", ParamDirection.Input, True)
        _database.DBParamAdd("@ChequeNo", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.DBParamAdd("@BankName", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.DBParamAdd("@ChequeDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.DBParamAdd("@MachineName", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _database.DBParamAdd("@EntryTime", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DbDateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        _database.DBParamAdd("@EntryUser", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _database.DBParamAdd("@AuditUser", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.DBParamAdd("@BillUpdate_User", SqlDataType.varchar, "TRIP NO :" + Trim(txtTripNo.Text) + "  ExDate :" + Format(dtpDate.Value, AppSettings.DisplayDateFormat), ParamDirection.Input, True)
        _database.DBParamAdd("@Sin", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        _database.DBParamAdd("@TransType", SqlDataType.varchar, "TRIP", ParamDirection.Input, True)
        _database.DBParamAdd("@Balance", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.DBParamAdd("@AuditTime", SqlDataType.varchar, "", ParamDirection.Input, True)

        ' The payment fields are fixed: cash mode, exchange rate 1, no discount, currency type 1,
        ' and no cheque details.
        _database.DBProcCommExec()

        ' Unlike the read-back in InsertRecord, this query has no period filter, so it returns
        ' this user's highest fld_No for the type across all periods.
        _sqlText = "Select max(fld_No) from tblGVT_170 Where fld_Sin_n = " & AppSettings.CompanyId & " and fld_DType_n = " & _currentId & " and fld_EntryUser_v = '" & AppSettings.UserName & "'"
        _updateNo = CInt(_database.ExecuteScaler(_sqlText))
        MsgBox("Reference No : " & newRefNo, MsgBoxStyle.Information)
    End Sub

#End Region

    ''' <summary>
    ''' Saves the header and the details, then brings the linked tblGVT_170 rows, counters and link
    ''' numbers into line with the form. Each later step depends on _idLabel holding the master
    ''' number.
    ''' </summary>
    Public Sub SaveEntry()
        Dim dateFilter As String = ""
        ' Limits InsertRecord's numbering and read-back to the configured period, using ISO dates
        ' that do not depend on the display format.
        dateFilter = " and fld_Date_d between '" & Format(AppSettings.PeriodStart, "yyyy-MM-dd") & "' and '" & Format(AppSettings.PeriodEnd, "yyyy-MM-dd") & "'"

        ' The header is saved first and the details second, and both happen before the duplicate
        ' check, so they are already written even if that check stops the save.
        SaveRecord()
        SaveDetailRows(CInt(_idLabel.Text))

        Dim intDtlSelectCount As Integer = 0
        ' Counts the tblGVT_170 rows already linked to this master number for the current type and
        ' period code. The count chooses the action below.
        _sqlText = "Select count(*) from tblGVT_170 Where fld_RType_n = " & Val(_idLabel.Text) & " and fld_DType_n = " & _currentId & " and fld_Year_v = '" & AppSettings.PeriodCode & "'"
        intDtlSelectCount = CInt(_database.ExecuteScaler(_sqlText))
        ' More than one linked row stops the save here. The tblGVT_170 sync, the counter update
        ' and the tblGVT_173 link update are all skipped.
        If intDtlSelectCount > 1 Then
            MsgBox("Duplicate entries found for this record.", MsgBoxStyle.Information)
            Return
        End If

        ' A positive review amount makes sure one linked row exists. With a count of 0 a row is
        ' inserted, and with a count of 1 the existing row is rewritten in place. For example
        ' "250" gives 250, while "abc" gives 0 and falls through to the delete check below.
        If Val(ReviewTextBox.Text) > 0 Then
            Select Case intDtlSelectCount
                Case 0
                    UpdateRecord(CInt(Val(_idLabel.Text)), "", "")
                Case 1
                    ' Quotes in the user and trip text are doubled before splicing. The WHERE
                    ' clause matches the same master number, type and period code used for the
                    ' count.
                    _sqlText = "Update tblGVT_170 Set fld_DOC_FROM_d = '" & Format(dtpDate.Value, AppSettings.SqlDateFormat) &
                        "', fld_Date_d = '" & Format(dtpDate.Value, AppSettings.SqlDateFormat) &
                        "', fld_DType_n = " & _currentId &
                        ", fld_Van_Lorry_No_n = " & Val(ReviewTextBox.Text) &
                        ", fld_Cus_ID_n = " & Val(CodeLabel.Text) &
                        ", fld_OTS_To_n = " & Val(ReviewTextBox.Text) &
                        ", fld_OTS_from_n = " & CDbl(CStr(lookSupplier.EditValue)) &
                        ", fld_UserName_v = '" & Replace(Trim(FilterTextBox.Text), "'", "''") &
                        "', fld_DeptCode_n = " & Val(DepartmentTextBox.Text) &
                        ", fld_BillUpdate_User_v = 'TRIP NO :" & Replace(Trim(txtTripNo.Text), "'", "''") &
                        "  ExDate :" & Format(dtpDate.Value, AppSettings.DisplayDateFormat) &
                        "' Where fld_RType_n = " & Val(_idLabel.Text) &
                        " and fld_DType_n = " & _currentId &
                        " and fld_Year_v = '" & AppSettings.PeriodCode & "'"
                    _database.Execute(_sqlText)
            End Select
        End If

        ' The condition reduces to a count of exactly one. A zero review amount removes the single
        ' linked row, and a negative amount leaves it untouched.
        If Val(ReviewTextBox.Text) = 0 AndAlso intDtlSelectCount <> 0 AndAlso intDtlSelectCount = 1 Then
            _sqlText = "Delete from tblGVT_170 Where fld_RType_n = " & Val(_idLabel.Text) & " and fld_DType_n = " & _currentId & " and fld_Year_v = '" & AppSettings.PeriodCode & "'"
            _database.Execute(_sqlText)
        End If

        ' When VolumeLabel reads "Y", the row for SerialLabel's type is replaced on every save.
        ' The old one is deleted and InsertRecord writes a fresh one, which refreshes _entryNo.
        If Trim(VolumeLabel.Text) = "Y" Then
            ' With no stored number, every row for this master number and type is deleted,
            ' whatever the company or period.
            If _entryNo = 0 Then
                _sqlText = "Delete from tblGVT_170 Where fld_RType_n = " & Val(_idLabel.Text) & " and fld_DType_n = " & Val(SerialLabel.Text)
                _database.Execute(_sqlText)
                InsertRecord(CInt(Val(_idLabel.Text)), CInt(Val(SerialLabel.Text)), Trim(txtNewRefNo.Text), dateFilter)
            Else
                ' With a stored number, only that numbered row for this company is removed, which
                ' leaves rows stored under other numbers in place.
                _sqlText = "Delete from tblGVT_170 Where fld_No = " & _entryNo & " and fld_RType_n = " & Val(_idLabel.Text) & " and fld_DType_n = " & Val(SerialLabel.Text) & " and fld_Sin_n = " & AppSettings.CompanyId
                _database.Execute(_sqlText)
                InsertRecord(CInt(Val(_idLabel.Text)), CInt(Val(SerialLabel.Text)), Trim(txtNewRefNo.Text), dateFilter)
            End If
        End If

        ' For the TRIP type, the form's current number, count and done values are written to every
        ' active tblGVT_027 row before the detail lines go to tblGVT_174.
        If _typeComboBox.Text = "TRIP" Then
            _sqlText = "Update tblGVT_027 Set fld_CurNo_n = " & _codeValue & ", fld_Count_n = " & _countValue & ", fld_Done_n = " & _doneCount & " Where fld_Active_n = 1"
            _database.Execute(_sqlText)
            SaveDetailLines("tblGVT_174", CInt(Val(_idLabel.Text)))
        End If

        ' Last step: the read-back and link numbers are stored on the tblGVT_173 row for this
        ' master number. Fields not refreshed during this save keep their earlier values.
        _sqlText = "Update tblGVT_173 Set fld_EntryNo_n = " & _entryNo & ", fld_UpdateNo_n = " & _updateNo & ", fld_LinkNo1_n = " & _linkNo1 & ", fld_LinkNo2_n = " & _linkNo2 & ", fld_LinkNo3_n = " & _linkNo3 & " Where fld_No = " & Val(_idLabel.Text)
        _database.Execute(_sqlText)
    End Sub

End Class

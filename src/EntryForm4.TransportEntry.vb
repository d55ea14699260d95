' Saves one transport entry from the form's controls and then posts the follow-up records that
' hang off it. SaveEntry drives everything: it numbers the new entry and checks that a count
' exists. It sends every field to sp_Transactions, reads back the entry number, and stores the
' selected grid quantity and the items. It then runs optional follow-ups: InsertRecord,
' PostAdjustment for "Destination" saves, a counts update, and report printing. PostAdjustment
' decides which history rows to write, and InsertHistoryRecord writes each one. They all share
' _db, _sqlText, _itemCode and the count fields, which SaveEntry resets before the follow-ups run
' and writes back afterwards.
Partial Public Class EntryForm4
    Inherits System.Windows.Forms.Form

    Public Sub SaveEntry()
        ' st is a date-range clause with AppSettings.PeriodStart and PeriodEnd formatted as
        ' "DATE_FORMAT_1"; it is used only by the serial-number query below.
        Dim st As String = ""
        st = "PERIOD_FILTER_1" & Format(AppSettings.PeriodStart, "DATE_FORMAT_1") & "PERIOD_FILTER_2" & Format(AppSettings.PeriodEnd, "DATE_FORMAT_1") & "PERIOD_FILTER_3"
        Dim st1 As String = ""
        ' st1 covers the same period with the dates formatted as "DATE_FORMAT_2"; it is used only
        ' when it is passed to InsertRecord further down.
        st1 = "PERIOD_FILTER_4" & Format(AppSettings.PeriodStart, "DATE_FORMAT_2") & "PERIOD_FILTER_5" & Format(AppSettings.PeriodEnd, "DATE_FORMAT_2") & "SQL_END"
        Dim SerialNo As Integer = 0
        ' Builds the serial-number query from the period clause and AppSettings.EntryId; it has to
        ' run before the insert, because the result is sent as @Mode.
        _sqlText = "SERIAL_QUERY_1" & st & "SERIAL_QUERY_2" & CStr(AppSettings.EntryId)
        ' The scalar plus one gives the next serial, so a result of 41 yields SerialNo 42.
        SerialNo = CInt(_db.ExecuteScalar(_sqlText) + 1)
        ' LoadResultDetail runs for every ResultMode except "RESULT_MODE", before any validation
        ' or writing.
        If AppSettings.ResultMode <> "RESULT_MODE" Then
            LoadResultDetail()
        End If

        Dim db1, db2, db3 As String
        Dim bookType As Object
        Dim totalQuantity As Double

        ' Each of the four transaction types looks up its own code's count into FieldLabel32. Any
        ' other text leaves the label holding whatever it showed before, so the check below then
        ' tests that older value.
        Select Case TransactionTypeBox.Text
            Case "Freight"
                FieldLabel32.Text = CStr(GetCountByCode("CODE_1"))
            Case "Destination"
                FieldLabel32.Text = CStr(GetCountByCode("CODE_2"))
            Case "Direct"
                FieldLabel32.Text = CStr(GetCountByCode("CODE_3"))
            Case "OTHER"
                FieldLabel32.Text = CStr(GetCountByCode("CODE_4"))
        End Select

        ' Nothing has been written to the database yet, so leaving here on a zero count saves
        ' nothing. Val of empty or non-numeric text is 0, so a blank label stops the save too.
        If Val(FieldLabel32.Text) = 0 Then
            MsgBox("MESSAGE_NO_COUNT", MsgBoxStyle.Information)
            TransactionTypeBox.Focus()
            Exit Sub
        End If

        ' The destination fields are filled only when LookUpOne holds a non-empty value. Both
        ' Nothing and "" fall through to three empty strings, and db3 is otherwise the fixed text
        ' "DESTINATION_TICKET".
        If LookUpOne.EditValue IsNot Nothing Then
            If CStr(LookUpOne.EditValue) <> "" Then
                db1 = CStr(LookUpOne.GetColumnValue("stocktransaction_ex"))
                db2 = CStr(LookUpOne.GetColumnValue("COLUMN_2"))
                db3 = "DESTINATION_TICKET"
            Else
                db1 = ""
                db2 = ""
                db3 = ""
            End If
        Else
            db1 = ""
            db2 = ""
            db3 = ""
        End If

        ' Starts the main insert, whose parameter list runs down to ExecuteCommand. Each later
        ' query on _db in this method runs only after that call.
        _db.SetCommand("sp_Transactions", CommandKind.StoredProcedure)
        _db.AddParameter("@Mode", SqlDataType.int, SerialNo, ParamDirection.Input, True)
        _db.AddParameter("@PurchaseOrder", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Val takes the leading numeric part of the text, so "12kg" sends 12 and an empty box
        ' sends 0. The same applies to every Val-based parameter below.
        _db.AddParameter("@DeliveryMode", SqlDataType.int, Val(NameTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@DeliveryID", SqlDataType.varchar, Trim(CodeTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param05", SqlDataType.varchar, TransactionTypeBox.Text, ParamDirection.Input, True)
        _db.AddParameter("@QuantityE", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@UnitsOfMeasure", SqlDataType.varchar, Trim(DetailTextBox8.Text), ParamDirection.Input, True)
        _db.AddParameter("@Branch_id", SqlDataType.int, Val(LookUpTwo.EditValue), ParamDirection.Input, True)
        ' Both picker dates are sent as text formatted with AppSettings.DateTimeFormat, even
        ' though the parameter is declared DateTime.
        _db.AddParameter("@TransactionDate7", SqlDataType.DateTime, Format(StartPicker.Value, AppSettings.DateTimeFormat), ParamDirection.Input, True)
        _db.AddParameter("@Freight", SqlDataType.float, Val(NoteTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@CreateDate", SqlDataType.DateTime, Format(EndPicker.Value, AppSettings.DateTimeFormat), ParamDirection.Input, True)
        ' NoteBox.SelectedValue is sent as is, with no Val conversion, unlike the other integer
        ' parameters.
        _db.AddParameter("@CustomerCode", SqlDataType.int, NoteBox.SelectedValue, ParamDirection.Input, True)
        _db.AddParameter("@VehicleCode", SqlDataType.int, Val(FieldLabel32.Text), ParamDirection.Input, True)
        _db.AddParameter("@ContributorBonus", SqlDataType.float, Val(FieldTextBox31.Text), ParamDirection.Input, True)

        ' The same SelectedIndex picks both the NoteBox item and this row, so the rows of
        ' _lookupData's first table must stay in the same order as NoteBox's items.
        bookType = _lookupData.Tables(0).Rows(NoteBox.SelectedIndex)("BOOK_COLUMN")
        ' The four bonus and fund boxes go to the HTA set for "BOOK_1" and to the STA set for
        ' "BOOK_2", and the other set gets zeros. "BOOK_3" sends zeros to both sets, and any other
        ' value adds none of these eight parameters.
        If bookType = "BOOK_1" Then
            _db.AddParameter("@HTA_GeneralBonus", SqlDataType.float, Val(GeneralTextBox.Text), ParamDirection.Input, True)
            _db.AddParameter("@HTA_ContributorBonus", SqlDataType.float, Val(RegionTextBox.Text), ParamDirection.Input, True)
            _db.AddParameter("@HTA_LGAFund", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
            _db.AddParameter("@HTA_StateFund", SqlDataType.float, Val(AmountToTextBox.Text), ParamDirection.Input, True)

            _db.AddParameter("@STA_GeneralBonus", SqlDataType.float, 0, ParamDirection.Input, True)
            _db.AddParameter("@STA_ContributorBonus", SqlDataType.float, 0, ParamDirection.Input, True)
            _db.AddParameter("@STA_LGAFund", SqlDataType.float, 0, ParamDirection.Input, True)
            _db.AddParameter("@STA_StateFund", SqlDataType.float, 0, ParamDirection.Input, True)

        ElseIf bookType = "BOOK_2" Then
            _db.AddParameter("@HTA_GeneralBonus", SqlDataType.float, 0, ParamDirection.Input, True)
            _db.AddParameter("@HTA_ContributorBonus", SqlDataType.float, 0, ParamDirection.Input, True)
            _db.AddParameter("@HTA_LGAFund", SqlDataType.float, 0, ParamDirection.Input, True)
            _db.AddParameter("@HTA_StateFund", SqlDataType.float, 0, ParamDirection.Input, True)

            _db.AddParameter("@STA_GeneralBonus", SqlDataType.float, Val(GeneralTextBox.Text), ParamDirection.Input, True)
            _db.AddParameter("@STA_ContributorBonus", SqlDataType.float, Val(RegionTextBox.Text), ParamDirection.Input, True)
            _db.AddParameter("@STA_LGAFund", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
            _db.AddParameter("@STA_StateFund", SqlDataType.float, Val(AmountToTextBox.Text), ParamDirection.Input, True)

        ElseIf bookType = "BOOK_3" Then
            _db.AddParameter("@HTA_GeneralBonus", SqlDataType.float, 0, ParamDirection.Input, True)
            _db.AddParameter("@HTA_ContributorBonus", SqlDataType.float, 0, ParamDirection.Input, True)
            _db.AddParameter("@HTA_LGAFund", SqlDataType.float, 0, ParamDirection.Input, True)
            _db.AddParameter("@HTA_StateFund", SqlDataType.float, 0, ParamDirection.Input, True)

            _db.AddParameter("@STA_GeneralBonus", SqlDataType.float, 0, ParamDirection.Input, True)
            _db.AddParameter("@STA_ContributorBonus", SqlDataType.float, 0, ParamDirection.Input, True)
            _db.AddParameter("@STA_LGAFund", SqlDataType.float, 0, ParamDirection.Input, True)
            _db.AddParameter("@STA_StateFund", SqlDataType.float, 0, ParamDirection.Input, True)

        End If

        _db.AddParameter("@TransportServiceCharge", SqlDataType.float, Val(ServiceTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@TransportBonus", SqlDataType.float, Val(FieldTextBox11.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param25", SqlDataType.float, Val(ChargeTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@ClaimedQuantity", SqlDataType.float, Val(FieldTextBox25.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param27", SqlDataType.float, Val(FieldTextBox26.Text), ParamDirection.Input, True)
        _db.AddParameter("@FVenture", SqlDataType.varchar, Trim(FieldTextBox33.Text), ParamDirection.Input, True)
        _db.AddParameter("@SMS_ContactID", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@SerialNo_Others", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@WaybillCode", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@WaybillMixCode", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@WayBill_OrderCode", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The machine name, the current time and the team code are recorded with the entry, in the
        ' same way that InsertHistoryRecord records them.
        _db.AddParameter("@SMS_Code", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _db.AddParameter("@SMS_TDate", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateTimeFormat & "FORMAT_SUFFIX_1"), ParamDirection.Input, True)
        _db.AddParameter("@SMS_TeamCode", SqlDataType.varchar, AppSettings.TeamCode, ParamDirection.Input, True)
        _db.AddParameter("@SMS_Remarks", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@SMS_Count", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@SMS_Posted", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@TransloadingDate", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' DBNull.Value is used for date parameters that this form never fills, while unused text
        ' and number parameters get "" or 0.
        _db.AddParameter("@JRVCode", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _db.AddParameter("@JRVNumber", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@JRVRemarks", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@EvacuationDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _db.AddParameter("@WaybillStatus", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@OffLoadDestination", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@WaybillPickingDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _db.AddParameter("@WaybillPickingTime", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@DispatchDate7", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _db.AddParameter("@DispatchTime", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@DispatchBulkCode", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@ScratchTime", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@MarketTime", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' These take the destination values chosen from LookUpOne above; they are empty strings
        ' when no lookup value was picked.
        _db.AddParameter("@DestinationDriver", SqlDataType.varchar, db1, ParamDirection.Input, True)
        _db.AddParameter("@DestinationConsignee", SqlDataType.varchar, db2, ParamDirection.Input, True)
        _db.AddParameter("@DestinationTicketNumber", SqlDataType.varchar, db3, ParamDirection.Input, True)
        _db.AddParameter("@DestinationConsigneeCode", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@TransportAllowanceDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _db.AddParameter("@EvacuationCode", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@PickingCode", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _db.AddParameter("@TicketNumber", SqlDataType.varchar, Trim(DetailTextBox2.Text), ParamDirection.Input, True)
        _db.AddParameter("@SealNumber", SqlDataType.varchar, Trim(DetailTextBox5.Text), ParamDirection.Input, True)
        _db.AddParameter("@LoaderCode", SqlDataType.varchar, Trim(DetailTextBox3.Text), ParamDirection.Input, True)
        _db.AddParameter("@ExcessQuantity", SqlDataType.varchar, Trim(DetailTextBox6.Text), ParamDirection.Input, True)
        _db.AddParameter("@ExcessTonnage", SqlDataType.varchar, Trim(DetailTextBox4.Text), ParamDirection.Input, True)
        _db.AddParameter("@ExcessFreight", SqlDataType.varchar, Trim(DetailTextBox7.Text), ParamDirection.Input, True)
        _db.AddParameter("@ElectronicCode", SqlDataType.varchar, Trim(DetailTextBox1.Text), ParamDirection.Input, True)
        _db.AddParameter("@ElectronicCode2", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@TP", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@Param70", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@Param71", SqlDataType.float, 0, ParamDirection.Input, True)
        ' AppSettings.EntryId is sent here as well as being used to build the serial and
        ' entry-number queries, which ties all three to the same setting.
        _db.AddParameter("@Param72", SqlDataType.int, AppSettings.EntryId, ParamDirection.Input, True)
        _db.AddParameter("@Loading_Avaragenumberof_ofsack", SqlDataType.int, Val(FieldLabel16.Text), ParamDirection.Input, True)
        _db.AddParameter("@Discharging_Avaragenumberof_ofsack", SqlDataType.int, Val(FieldLabel15.Text), ParamDirection.Input, True)
        _db.AddParameter("@Demurrage", SqlDataType.float, Val(FieldTextBox22.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param76", SqlDataType.float, Val(FieldTextBox20.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param77", SqlDataType.float, Val(FieldTextBox19.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param78", SqlDataType.float, Val(FieldTextBox21.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param79", SqlDataType.float, Val(FieldTextBox23.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param80", SqlDataType.float, Val(FieldTextBox16.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param81", SqlDataType.float, Val(FieldTextBox17.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param82", SqlDataType.float, Val(FieldTextBox14.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param83", SqlDataType.float, Val(FieldTextBox15.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param84", SqlDataType.float, Val(FieldTextBox18.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param85", SqlDataType.float, Val(FieldTextBox18.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param86", SqlDataType.float, Val(OwnerTwoTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param87", SqlDataType.float, Val(FieldTextBox30.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param88", SqlDataType.float, Val(FieldTextBox29.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param89", SqlDataType.float, Val(FieldTextBox32.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param90", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@Param91", SqlDataType.float, Val(FieldTextBox27.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param92", SqlDataType.float, Val(FieldTextBox28.Text), ParamDirection.Input, True)
        _db.AddParameter("@Param93", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@Param94", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@Param95", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@Param96", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@Param97", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@Param98", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@Param99", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@ClaimType", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.ExecuteCommand()

        ' Reads back the entry number for this team and EntryId. Every step after this uses
        ' CInt(Val(EntryNumberTextBox.Text)) as the key, so the text box carries the new entry's
        ' identity.
        _sqlText = "ENTRY_QUERY_1" & AppSettings.TeamCode & "ENTRY_QUERY_2" & CStr(AppSettings.EntryId)
        EntryNumberTextBox.Text = CStr(_db.ExecuteScalar(_sqlText))

        ' Adds up the quantity of only the grid rows whose selected column is True. For example,
        ' selected rows of 10 and 5.5 plus an unselected row of 7 give 15.5.
        totalQuantity = 0
        For i As Integer = 0 To ItemsGridView.RowCount - 1
            If ItemsGridView.GetRowCellValue(i, "COLUMN_SELECTED") = True Then
                totalQuantity += Val(ItemsGridView.GetRowCellValue(i, "COLUMN_QUANTITY"))
            End If
        Next
        ' The quantity total is written onto the entry just saved, which is keyed by the number
        ' read back above.
        _sqlText = "UPDATE_QUANTITY_1" & CStr(totalQuantity) & "UPDATE_QUANTITY_2" & CStr(Val(EntryNumberTextBox.Text))
        _db.ExecuteNonQuery(_sqlText)

        ' SaveItems gets the same entry number, so it depends on the read-back having filled
        ' EntryNumberTextBox.
        SaveItems(CInt(Val(EntryNumberTextBox.Text)))

        ' These counts are reset before InsertRecord and PostAdjustment run, so values from an
        ' earlier save cannot reach this entry's counts update. PostAdjustment sets _pendingCount,
        ' _regionCount and _amountCount only when it writes the matching history row.
        _existingRows = 0
        _updatedRows = 0
        _pendingCount = 0
        _regionCount = 0
        _amountCount = 0
        _extraCountTwo = 0
        _extraCountOne = 0

        ' The branch picked in LookUpTwo decides through this lookup whether InsertRecord runs.
        ' The result stays visible in FieldLabel31.
        _sqlText = "LOOKUP_QUERY" & CStr(Val(LookUpTwo.EditValue))
        FieldLabel31.Text = CStr(_db.ExecuteScalar(_sqlText))
        If Trim(FieldLabel31.Text) = "LOOKUP_RESULT" Then
            ' InsertRecord receives the entry number, the count from FieldLabel32, the trimmed
            ' code and the st1 date clause built at the top.
            InsertRecord(CInt(Val(EntryNumberTextBox.Text)), CInt(Val(FieldLabel32.Text)), Trim(CodeTextBox.Text), st1)
        End If

        ' Adjustments are posted only for "Destination" transactions. It is the same type test
        ' that chose "CODE_2" for the count above.
        If TransactionTypeBox.Text = "Destination" Then
            PostAdjustment("ADJUSTMENT", CInt(Val(EntryNumberTextBox.Text)))
        End If

        ' Writes five of the counters onto the entry after the follow-up steps have had their
        ' chance to set them; a counter that no step set is written as 0.
        _sqlText = "UPDATE_COUNTS_1" & CStr(_existingRows) & "UPDATE_COUNTS_2" & CStr(_updatedRows) & "UPDATE_COUNTS_3" & CStr(_pendingCount) & "UPDATE_COUNTS_4" & CStr(_regionCount) & "UPDATE_COUNTS_5" & CStr(_amountCount) & "UPDATE_COUNTS_6" & CStr(Val(EntryNumberTextBox.Text))
        _db.ExecuteNonQuery(_sqlText)

        ' In approval mode the user picks which codes to print. CODES_QUERY must return at least
        ' three rows, because rows 0, 1 and 2 are read without a check.
        If AppSettings.ApprovalMode = "APPROVAL_MODE" Then
            Dim ds As New DataSet
            _sqlText = "CODES_QUERY"
            _db.FillDataSet(_sqlText, ds)
            ' The InputBox shows the three electronic codes and defaults to "1". The position
            ' arguments of -1 leave the dialog at its default position.
            Dim newelectroniccode As String = InputBox("New Electronic Warrant Number:" & ds.Tables(0).Rows(0)("electroniccode") & Chr(13) & "PROMPT_2" & ds.Tables(0).Rows(1)("electroniccode") & Chr(13) & "PROMPT_3" & ds.Tables(0).Rows(2)("electroniccode") & "PROMPT_4" & "PROMPT_5", "Warrant Number", 1, -1, -1)
            ' The reply is matched as exact text, so " 1" or an empty reply from Cancel goes to
            ' Case Else.
            Select Case newelectroniccode
                Case "1"
                    PrintReport(CInt(Val(EntryNumberTextBox.Text)), False, True, AppSettings.ReportName, CStr(ds.Tables(0).Rows(0)("stocktransaction_ex")), False)
                Case "2"
                    PrintReport(CInt(Val(EntryNumberTextBox.Text)), False, True, AppSettings.ReportName, CStr(ds.Tables(0).Rows(1)("stocktransaction_ex")), False)
                Case "3"
                    PrintReport(CInt(Val(EntryNumberTextBox.Text)), False, True, AppSettings.ReportName, CStr(ds.Tables(0).Rows(2)("stocktransaction_ex")), False)
                ' "4" prints the report three times, once for each row's stocktransaction_ex
                ' value, in row order.
                Case "4"
                    PrintReport(CInt(Val(EntryNumberTextBox.Text)), False, True, AppSettings.ReportName, CStr(ds.Tables(0).Rows(0)("stocktransaction_ex")), False)
                    PrintReport(CInt(Val(EntryNumberTextBox.Text)), False, True, AppSettings.ReportName, CStr(ds.Tables(0).Rows(1)("stocktransaction_ex")), False)
                    PrintReport(CInt(Val(EntryNumberTextBox.Text)), False, True, AppSettings.ReportName, CStr(ds.Tables(0).Rows(2)("stocktransaction_ex")), False)
                ' Every reply other than "1" to "4" only shows the message; the entry itself has
                ' already been saved by this point.
                Case Else
                    MsgBox("Inalid Electronic Code", MsgBoxStyle.Information)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Writes the history rows for an adjustment and records how many matching rows then exist.
    ''' SaveEntry calls it with "ADJUSTMENT" after the entry exists, so entryId is the number that
    ''' was read back.
    ''' </summary>
    Public Sub PostAdjustment(ByVal mode As String, ByVal entryId As Integer)
        ' Any other mode does nothing, and so does a TypeLabel value other than "TYPE_1" or
        ' "TYPE_2".
        If mode = "ADJUSTMENT" Then
            Select Case TypeLabel.Text
                Case "TYPE_1"
                    ' "TYPE_1" books the region amount to AccountThree, using it as both quantity
                    ' and amount. For example, "250" writes 250 and 250, and a zero or blank box
                    ' skips the write.
                    If Val(RegionTextBox.Text) > 0 Then
                        InsertHistoryRecord(entryId, CInt(Val(LookUpTwo.EditValue)), CInt(AppSettings.AccountThree), Val(RegionTextBox.Text), Val(RegionTextBox.Text), "DESCRIPTION_3")
                        ' The count that follows the insert goes into _pendingCount, which
                        ' SaveEntry then writes in its counts update.
                        _sqlText = "COUNT_QUERY_7" & CStr(AppSettings.EntryId) & "COUNT_QUERY_8" & CStr(_itemCode) & "COUNT_QUERY_9" & AppSettings.TeamCode & "SQL_END"
                        _pendingCount = CInt(_db.ExecuteScalar(_sqlText))
                    End If
                Case "TYPE_2"
                    ' "TYPE_2" books the region amount to AccountOne and stores the resulting
                    ' count in _regionCount.
                    If Val(RegionTextBox.Text) > 0 Then
                        InsertHistoryRecord(entryId, CInt(Val(LookUpTwo.EditValue)), CInt(AppSettings.AccountOne), Val(RegionTextBox.Text), Val(RegionTextBox.Text), "DESCRIPTION_1")
                        _sqlText = "COUNT_QUERY_1" & CStr(AppSettings.EntryId) & "COUNT_QUERY_2" & CStr(_itemCode) & "COUNT_QUERY_3" & AppSettings.TeamCode & "SQL_END"
                        _regionCount = CInt(_db.ExecuteScalar(_sqlText))
                    End If
                    ' A second row goes to AccountTwo only when ModeTextBox matches
                    ' "DESCRIPTION_2" and the AmountTo box is positive. Its count goes into
                    ' _amountCount, which is separate from the region check above.
                    If ModeTextBox.Text = "DESCRIPTION_2" AndAlso Val(AmountToTextBox.Text) > 0 Then
                        InsertHistoryRecord(entryId, CInt(Val(LookUpTwo.EditValue)), CInt(AppSettings.AccountTwo), Val(AmountToTextBox.Text), Val(AmountToTextBox.Text), "DESCRIPTION_2")
                        _sqlText = "COUNT_QUERY_1" & CStr(AppSettings.EntryId) & "COUNT_QUERY_4" & CStr(_itemCode) & "COUNT_QUERY_5" & AppSettings.TeamCode & "COUNT_QUERY_6"
                        _amountCount = CInt(_db.ExecuteScalar(_sqlText))
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Adds one history row through HISTORY_PROCEDURE. It is reached only from PostAdjustment,
    ''' after SaveEntry has already run sp_Transactions, so its SetCommand on _db does not cut into
    ''' that parameter list.
    ''' </summary>
    Public Sub InsertHistoryRecord(ByVal entryId As Integer, ByVal lookUpId As Integer, ByVal accountCode As Integer, ByVal quantity As Double, ByVal amount As Double, ByVal description As String)
        ' The stock count for _itemCode is taken before the command is set up. It is sent twice,
        ' as @History04 (int) and @History13 (varchar), and is also shown in the closing message.
        Dim stockCount As Integer = GetStockCount(_itemCode)
        _db.SetCommand("HISTORY_PROCEDURE", CommandKind.StoredProcedure)
        ' Both of the first two date parameters take the StartPicker date, formatted the same way
        ' as the main entry's transaction date.
        _db.AddParameter("@History01", SqlDataType.DateTime, Format(StartPicker.Value, AppSettings.DateTimeFormat), ParamDirection.Input, True)
        _db.AddParameter("@History02", SqlDataType.DateTime, Format(StartPicker.Value, AppSettings.DateTimeFormat), ParamDirection.Input, True)
        _db.AddParameter("@History03", SqlDataType.int, _itemCode, ParamDirection.Input, True)
        _db.AddParameter("@History04", SqlDataType.int, stockCount, ParamDirection.Input, True)
        _db.AddParameter("@History05", SqlDataType.int, entryId, ParamDirection.Input, True)
        _db.AddParameter("@History06", SqlDataType.float, quantity, ParamDirection.Input, True)
        _db.AddParameter("@History07", SqlDataType.int, lookUpId, ParamDirection.Input, True)
        _db.AddParameter("@History08", SqlDataType.float, amount, ParamDirection.Input, True)
        _db.AddParameter("@History09", SqlDataType.int, accountCode, ParamDirection.Input, True)
        _db.AddParameter("@History10", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@History11", SqlDataType.varchar, description, ParamDirection.Input, True)
        _db.AddParameter("@History12", SqlDataType.varchar, Trim(DetailTextBox1.Text), ParamDirection.Input, True)
        _db.AddParameter("@History13", SqlDataType.varchar, stockCount, ParamDirection.Input, True)
        _db.AddParameter("@History14", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@History15", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@History16", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' Uses the current time in the same way as @SMS_TDate in SaveEntry, though with its own
        ' format suffix.
        _db.AddParameter("@History17", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateTimeFormat & "FORMAT_SUFFIX_2"), ParamDirection.Input, True)
        _db.AddParameter("@SMS_TeamCode", SqlDataType.varchar, AppSettings.TeamCode, ParamDirection.Input, True)
        ' The remark joins fixed text, the trimmed entry code and the start date in
        ' AppSettings.DateFormat.
        _db.AddParameter("@History19", SqlDataType.varchar, "HISTORY_TEXT_1" & Trim(CodeTextBox.Text) & "HISTORY_TEXT_2" & Format(StartPicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _db.AddParameter("@History20", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@History21", SqlDataType.int, AppSettings.EntryId, ParamDirection.Input, True)
        _db.AddParameter("@History22", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.ExecuteCommand()
        ' Shows one message per history row written, so a "TYPE_2" adjustment with both amounts
        ' set shows two messages.
        MsgBox("HISTORY_MESSAGE_1" & description & "HISTORY_MESSAGE_2" & CStr(stockCount), MsgBoxStyle.Information)
    End Sub
End Class

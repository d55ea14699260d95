Partial Public Class RecordEntryForm9
    Inherits System.Windows.Forms.Form

#Region "Declaration"
#End Region

    ''' <summary>
    ''' Cleared with the other inputs in ClearInputs; nothing else in this file writes to it.
    ''' </summary>
    Friend InfoLabel As System.Windows.Forms.Label
    Friend SurveyLabel As System.Windows.Forms.Label
    Friend ReferenceTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its text selects the branch in LoadRecords and ProcessDetails: "KARCIS JALAN" and "TANDA
    ''' TERIMA TITIP" are the two values the code tests for, and any other text skips both branches.
    ''' </summary>
    Friend TypeCombo As System.Windows.Forms.ComboBox
    Friend CloseButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Left enabled by every mode switch in this file (InitializeForm, EnterEditMode,
    ''' EnterViewMode, ClearInputs).
    ''' </summary>
    Friend PrintButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Enabled by EnterEditMode and EnterViewMode and disabled by InitializeForm and ClearInputs,
    ''' so it is usable only while the form is in mode 1 or 0.
    ''' </summary>
    Friend SaveButton As System.Windows.Forms.Button
    ''' <summary>
    ''' SaveRecord reads this label with Val and LoadRecords reads it with ParseNumber; ClearInputs
    ''' resets it to the text of 0 so both readings yield zero after a clear.
    ''' </summary>
    Friend AdvanceLabel As System.Windows.Forms.Label

#Region "Save Data"
    ''' <summary>
    ''' Builds one call to the sp_Transaction_InsertKarcisJalan stored procedure. It queues every
    ''' input parameter on _dataAccess from the four arguments, the form's controls and AppSettings,
    ''' then runs it once at the end. Several parameters are fixed values (zeros and empty strings),
    ''' and the positioning pair depends on the configured database name.
    ''' </summary>
    Sub SaveRecord(ByVal parentId As Integer, ByVal regionId As Integer, ByVal employeeId As Integer, ByVal sequenceNumber As Integer)

        ' PrepareCommand has to run before the AddParameter calls below, because each of them
        ' attaches to the command prepared here; ExecuteCommand at the end sends the whole set.
        _dataAccess.PrepareCommand("sp_Transaction_InsertKarcisJalan", CommandKind.StoredProcedure)
        ' Entry and exit dates both come from the same EntryDatePicker value, formatted with
        ' AppSettings.DateFormat before being bound as DateTime.
        _dataAccess.AddParameter("@tanggal_masuk", SqlDataType.DateTime, FormatValue(GetDateValue(EntryDatePicker), AppSettings.DateFormat), ParamDirection.Input, True)
        _dataAccess.AddParameter("@tanggal_keluar", SqlDataType.DateTime, FormatValue(GetDateValue(EntryDatePicker), AppSettings.DateFormat), ParamDirection.Input, True)

        ' parentId is the caller's value and is passed through unchanged.
        _dataAccess.AddParameter("@ID_karcis_jalan_induk", SqlDataType.int, parentId, ParamDirection.Input, True)
        ' sequenceNumber is sent twice: here as an int, and again as @row_number declared varchar.
        _dataAccess.AddParameter("@row_sequence_number", SqlDataType.int, sequenceNumber, ParamDirection.Input, True)
        ' Fixed at zero; no control on this form supplies the litre count for this parameter.
        _dataAccess.AddParameter("@jumlah_liter_solar_belakang", SqlDataType.int, 0, ParamDirection.Input, True)
        ' The number parsed from CodeTextBox feeds both @total_hutang_supir and
        ' @total_uang_muka_supir, so those two parameters always carry the same value.
        _dataAccess.AddParameter("@total_hutang_supir", SqlDataType.float, ParseNumber(GetText(CodeTextBox)), ParamDirection.Input, True)
        _dataAccess.AddParameter("@ID_wilayah", SqlDataType.int, regionId, ParamDirection.Input, True)
        _dataAccess.AddParameter("@total_uang_muka_supir", SqlDataType.float, ParseNumber(GetText(CodeTextBox)), ParamDirection.Input, True)
        _dataAccess.AddParameter("@ID_karyawan", SqlDataType.int, employeeId, ParamDirection.Input, True)
        ' The name text is trimmed before binding, so leading or trailing spaces typed by the user
        ' do not reach @lokasi.
        _dataAccess.AddParameter("@lokasi", SqlDataType.varchar, TrimText(GetText(NameTextBox)), ParamDirection.Input, True)
        _dataAccess.AddParameter("@order_booking_number", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@row_number", SqlDataType.varchar, sequenceNumber, ParamDirection.Input, True)
        _dataAccess.AddParameter("@jumlah_OB_berjalan", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@jumlah_liter_solar_berangkat", SqlDataType.int, 0, ParamDirection.Input, True)
        ' The vehicle-number parameter takes the current text of CategoryCombo; EnterEditMode and
        ' ClearInputs set its selected index to 0, so it holds the first item unless the user
        ' changes it.
        _dataAccess.AddParameter("@no_polisi", SqlDataType.varchar, GetText(CategoryCombo), ParamDirection.Input, True)
        ' Gross and other-costs totals are parsed from their text boxes; an empty box is passed as
        ' whatever ParseNumber returns for empty text.
        _dataAccess.AddParameter("@total_uang_bs_induk", SqlDataType.float, ParseNumber(GetText(GrossTextBox)), ParamDirection.Input, True)
        _dataAccess.AddParameter("@total_lain_lain", SqlDataType.float, ParseNumber(GetText(AmountTextBox)), ParamDirection.Input, True)
        _dataAccess.AddParameter("@jumlah_liter_solar_pengembalian", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@total_uang_jalan", SqlDataType.varchar, 0, ParamDirection.Input, True)
        ' The amount box is parsed as a number but bound as int.
        _dataAccess.AddParameter("@is_tambahan", SqlDataType.int, ParseNumber(GetText(_amountBox)), ParamDirection.Input, True)
        ' The survey figure is taken from SurveyLabel's text, not from an editable box.
        _dataAccess.AddParameter("@total_uang_jalan_survey", SqlDataType.int, ParseNumber(GetText(SurveyLabel)), ParamDirection.Input, True)
        ' The ticket number is sent as typed in DescriptionTextBox, without trimming, unlike
        ' @lokasi above.
        _dataAccess.AddParameter("@nomor_karcis_jalan", SqlDataType.varchar, GetText(DescriptionTextBox), ParamDirection.Input, True)
        ' A result of 0 from CompareText means the configured database name matched "TM_ZENLETIX".
        ' Only then is the positioning realisation marked "1" and dated with the entry date; every
        ' other database sends "0" and a null date.
        If CompareText(AppSettings.DatabaseName, "TM_ZENLETIX", False) = 0 Then
            _dataAccess.AddParameter("@IS_realisasi_positioning", SqlDataType.varchar, "1", ParamDirection.Input, True)
            _dataAccess.AddParameter("@realisasi_positioning_date", SqlDataType.DateTime, FormatValue(GetDateValue(EntryDatePicker), AppSettings.DateFormat), ParamDirection.Input, True)
        Else
            _dataAccess.AddParameter("@IS_realisasi_positioning", SqlDataType.varchar, "0", ParamDirection.Input, True)
            ' DBNull.Value makes the date parameter SQL NULL rather than an empty string or a
            ' minimum date.
            _dataAccess.AddParameter("@realisasi_positioning_date", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        ' The creator is recorded as the machine name from My.Computer, while the modifier below
        ' is AppSettings.UserId, so the two audit fields hold different kinds of identity.
        _dataAccess.AddParameter("@ID_user_creator", SqlDataType.varchar, GetComputerName(My.Computer), ParamDirection.Input, True)
        ' The creation time is the local clock, rendered through a format pattern built by joining
        ' AppSettings.DateFormat with the fixed "yyyy-MM-dd HH:mm" pattern.
        _dataAccess.AddParameter("@created_date", SqlDataType.DateTime, DateTime.Now.ToString(ConcatTwo(AppSettings.DateFormat, "yyyy-MM-dd HH:mm")), ParamDirection.Input, True)
        ' Canceler and approver are sent as empty strings on insert.
        _dataAccess.AddParameter("@ID_user_modified", SqlDataType.varchar, AppSettings.UserId, ParamDirection.Input, True)
        _dataAccess.AddParameter("@ID_user_canceler", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@ID_user_approval", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@ID_entitas", SqlDataType.int, AppSettings.EntityId, ParamDirection.Input, True)

        ' Reads StatusBox.Text directly, while other methods in this file read it through GetText.
        _dataAccess.AddParameter("@jenis_surat_jalan", SqlDataType.varchar, StatusBox.Text, ParamDirection.Input, True)
        ' Val takes the leading numeric part of the label text: "1500" gives 1500, "1500 x" gives
        ' 1500, and text starting with a letter gives 0.
        _dataAccess.AddParameter("@total_uang_muka", SqlDataType.float, Val(AdvanceLabel.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@keterangan", SqlDataType.varchar, "", ParamDirection.Input, True)

        ' Runs the stored procedure with every parameter queued since PrepareCommand.
        _dataAccess.ExecuteCommand()
    End Sub
#End Region

#Region "Method Add Detail"
    ''' <summary>
    ''' Inserts one detail row built from the current inputs, then, when HistoryGrid has rows, posts
    ''' follow-up lines chosen by the type combo and the current RecordsGrid row. The INSERT ...
    ''' SELECT supplies literals in column order: rec_order 1, the code number as both
    ''' nomor_kontainer and nomor_seal, an empty keterangan, gross, other costs, 0 for bongkar-muat
    ''' income, the advance and finally the _totalLabel number as no_transaksi. For example, with
    ''' code 12 and total 7, '12' is written quoted into both container and seal columns and 7
    ''' unquoted into no_transaksi.
    ''' </summary>
    Sub LoadRecords()
        _sqlText = ConcatAll(New String() {"insert into [ms_transaction_tanda_terima_karcis_jalan_detail] (rec_order,nomor_kontainer,keterangan,nomor_seal,total_uang_jalan,total_biaya_lain,total_pendapatan_bongkar_muat,total_uang_muka,no_transaksi) select 1, '",
                                           NumberToString(ParseNumber(GetText(CodeTextBox))),
                                           "', '', '",
                                           NumberToString(ParseNumber(GetText(CodeTextBox))),
                                           "', ",
                                           NumberToString(ParseNumber(GetText(GrossTextBox))),
                                           ", ",
                                           NumberToString(ParseNumber(GetText(AmountTextBox))),
                                           ", 0, ",
                                           NumberToString(ParseNumber(GetText(AdvanceLabel))),
                                           ", ",
                                           NumberToString(ParseNumber(GetText(_totalLabel)))})
        ' The insert runs before the grid check, so it happens even when HistoryGrid is empty and
        ' no posting follows.
        _dataAccess.ExecuteSql(_sqlText)
        ' The gate is HistoryGrid's row count, but the value that picks the posting routine is
        ' read from RecordsGrid's current row.
        If GetRowCount(GetGridRows(HistoryGrid)) > 0 Then
            Dim modeText As String = GetText(TypeCombo)
            ' In "KARCIS JALAN" mode, an ID_muat_kontainer of "MUAT" posts negative lines and
            ' "BONGKAR" posts adjustment lines; any other value, including an empty cell, posts
            ' nothing.
            If CompareText(modeText, "KARCIS JALAN", False) = 0 Then
                Dim loadKind As Object = GetCellValue(GetCellByName(GetCells(GetCurrentRow(RecordsGrid)), "ID_muat_kontainer"))
                If CompareObjectsEqual(loadKind, "MUAT", False) Then
                    PostNegativeLines()
                ElseIf CompareObjectsEqual(loadKind, "BONGKAR", False) Then
                    PostAdjustmentLines()
                End If
            ElseIf CompareText(modeText, "TANDA TERIMA TITIP", False) = 0 Then
                ' In "TANDA TERIMA TITIP" mode, only "MUAT_TITIP" leads to a posting; other values
                ' leave the inserted row without follow-up lines.
                If CompareObjectsEqual(GetCellValue(GetCellByName(GetCells(GetCurrentRow(RecordsGrid)), "ID_muat_kontainer")), "MUAT_TITIP", False) Then
                    PostPositiveLines()
                End If
            End If
        End If
    End Sub
#End Region

#Region "Method Update Detail"
    ''' <summary>
    ''' After a Yes answer, runs two updates on the detail table for the nomor_karcis_jalan of
    ''' DetailGrid's current row; a No answer changes nothing. The first writes the grid row's
    ''' no_transaksi and status_truck. The second then changes nomor_kontainer only where
    ''' no_transaksi equals the _totalLabel number and status_truck equals StatusBox's text. Because
    ''' the second statement filters on columns the first one just wrote, it matches only when the
    ''' grid values agree with _totalLabel and StatusBox.
    ''' </summary>
    Sub DeleteRecord()
        If ShowMessageBox("Update Tanda Terima Karcis Jalan ? ", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            ' The key value is joined into the SQL text as it stands, without quotes, while the
            ' new values are bound as parameters.
            _sqlText = ObjectToString(ConcatObjects(
                "update [ms_transaction_tanda_terima_karcis_jalan_detail] set no_transaksi = @no_transaksi ,status_truck = @status_truck where nomor_karcis_jalan = ",
                GetCellValue(GetCellByName(GetCells(GetCurrentRow(DetailGrid)), "nomor_karcis_jalan"))))
            ' CommandType.Text is cast to the data layer's CommandKind so the string runs as plain
            ' SQL; the AddParameter calls after it bind @no_transaksi and @status_truck to this
            ' text.
            _dataAccess.SetCommand(_sqlText, CType(CommandType.Text, CommandKind))
            _dataAccess.AddParameter("@no_transaksi", SqlDataType.varchar, GetCellValue(GetCellByName(GetCells(GetCurrentRow(DetailGrid)), "no_transaksi")), ParamDirection.Input, True)
            _dataAccess.AddParameter("@status_truck", SqlDataType.varchar, GetCellValue(GetCellByName(GetCells(GetCurrentRow(DetailGrid)), "status_truck")), ParamDirection.Input, True)
            _dataAccess.ExecuteCommand()
            ' Built by nesting ConcatObjects; the pieces read left to right as key, then " and
            ' no_transaksi = " plus the parsed _totalLabel number, then the status filter.
            _sqlText = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(
                "update [ms_transaction_tanda_terima_karcis_jalan_detail] set nomor_kontainer = @nomor_kontainer where nomor_karcis_jalan = ",
                GetCellValue(GetCellByName(GetCells(GetCurrentRow(DetailGrid)), "nomor_karcis_jalan"))),
                " and no_transaksi = "),
                ParseNumber(GetText(_totalLabel))),
                " and status_truck = @status_truck"))
            _dataAccess.SetCommand(_sqlText, CType(CommandType.Text, CommandKind))
            _dataAccess.AddParameter("@nomor_kontainer", SqlDataType.varchar, GetCellValue(GetCellByName(GetCells(GetCurrentRow(DetailGrid)), "nomor_kontainer")), ParamDirection.Input, True)
            ' Here @status_truck carries StatusBox's text, whereas the first update above took it
            ' from the grid row.
            _dataAccess.AddParameter("@status_truck", SqlDataType.varchar, GetText(StatusBox), ParamDirection.Input, True)
            _dataAccess.ExecuteCommand()
        End If
    End Sub
#End Region

#Region "Method Delete Detail"
    ''' <summary>
    ''' Voids detail rows for the current DetailGrid row after a Yes answer. The first update sets
    ''' is_void to '1' and copies status_truck and modified_by from the grid row. The second sets
    ''' is_void again, but its WHERE tests no_transaksi twice, once against the grid's no_transaksi
    ''' and once against the _totalLabel number, so it changes rows only when those two values are
    ''' equal and status_truck also matches StatusBox.
    ''' </summary>
    Sub DeleteDetails()
        If ShowMessageBox("Hapus Detail Tanda Terima Karcis Jalan ? ", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            _sqlText = ObjectToString(ConcatObjects(
                "update [ms_transaction_tanda_terima_karcis_jalan_detail] set is_void = '1', status_truck = @status_truck, modified_by = @modified_by where nomor_karcis_jalan = ",
                GetCellValue(GetCellByName(GetCells(GetCurrentRow(DetailGrid)), "nomor_karcis_jalan"))))
            _dataAccess.SetCommand(_sqlText, CType(CommandType.Text, CommandKind))
            ' Both values come from the same grid row that supplied the key, so the row keeps the
            ' status and modifier the grid already shows.
            _dataAccess.AddParameter("@status_truck", SqlDataType.varchar, GetCellValue(GetCellByName(GetCells(GetCurrentRow(DetailGrid)), "status_truck")), ParamDirection.Input, True)
            _dataAccess.AddParameter("@modified_by", SqlDataType.varchar, GetCellValue(GetCellByName(GetCells(GetCurrentRow(DetailGrid)), "modified_by")), ParamDirection.Input, True)
            _dataAccess.ExecuteCommand()
            ' The @no_transaksi placeholder is inside the fixed text and the literal no_transaksi
            ' comparison is appended after the key, giving two conditions on the same column.
            _sqlText = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(
                "update [ms_transaction_tanda_terima_karcis_jalan_detail] set is_void = '1' where no_transaksi = @no_transaksi and nomor_karcis_jalan = ",
                GetCellValue(GetCellByName(GetCells(GetCurrentRow(DetailGrid)), "nomor_karcis_jalan"))),
                " and no_transaksi = "),
                ParseNumber(GetText(_totalLabel))),
                " and status_truck = @status_truck"))
            _dataAccess.SetCommand(_sqlText, CType(CommandType.Text, CommandKind))
            _dataAccess.AddParameter("@no_transaksi", SqlDataType.varchar, GetCellValue(GetCellByName(GetCells(GetCurrentRow(DetailGrid)), "no_transaksi")), ParamDirection.Input, True)
            _dataAccess.AddParameter("@status_truck", SqlDataType.varchar, GetText(StatusBox), ParamDirection.Input, True)
            _dataAccess.ExecuteCommand()
        End If
    End Sub
#End Region

#Region "Method Void Detail"
    ''' <summary>
    ''' Marks detail rows void after a Yes answer, asking with the same prompt as DeleteDetails. The
    ''' first update sets is_void to '1' and void_by to the grid row's no_transaksi, for rows whose
    ''' no_transaksi equals that same value. The second copies each matching row's modified_date
    ''' into void_date and writes the grid's no_transaksi into keterangan, filtered by the
    ''' _totalLabel number and StatusBox's text.
    ''' </summary>
    Sub ResetDetails()
        If ShowMessageBox("Hapus Detail Tanda Terima Karcis Jalan ? ", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            _sqlText = ObjectToString(ConcatObjects(
                "update [ms_transaction_tanda_terima_karcis_jalan_detail] set is_void = '1', void_by = @no_transaksi where no_transaksi = @no_transaksi and nomor_karcis_jalan = ",
                GetCellValue(GetCellByName(GetCells(GetCurrentRow(DetailGrid)), "nomor_karcis_jalan"))))
            _dataAccess.SetCommand(_sqlText, CType(CommandType.Text, CommandKind))
            _dataAccess.AddParameter("@no_transaksi", SqlDataType.varchar, GetCellValue(GetCellByName(GetCells(GetCurrentRow(DetailGrid)), "no_transaksi")), ParamDirection.Input, True)
            _dataAccess.ExecuteCommand()
            ' void_date = modified_date copies a column value within the row; it does not take the
            ' current time.
            _sqlText = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(
                "update [ms_transaction_tanda_terima_karcis_jalan_detail] set void_date = modified_date, keterangan = @no_transaksi where nomor_karcis_jalan = ",
                GetCellValue(GetCellByName(GetCells(GetCurrentRow(DetailGrid)), "nomor_karcis_jalan"))),
                " and no_transaksi = "),
                ParseNumber(GetText(_totalLabel))),
                " and status_truck = @status_truck"))
            _dataAccess.SetCommand(_sqlText, CType(CommandType.Text, CommandKind))
            ' @no_transaksi is bound here only for the SET clause, because this statement's
            ' no_transaksi filter uses the _totalLabel number joined into the text.
            _dataAccess.AddParameter("@no_transaksi", SqlDataType.varchar, GetCellValue(GetCellByName(GetCells(GetCurrentRow(DetailGrid)), "no_transaksi")), ParamDirection.Input, True)
            _dataAccess.AddParameter("@status_truck", SqlDataType.varchar, GetText(StatusBox), ParamDirection.Input, True)
            _dataAccess.ExecuteCommand()
        End If
    End Sub
#End Region

#Region "Process Input"
    ''' <summary>
    ''' Validates and then posts every DetailGrid row in four phases. With rows present, a check
    ''' pass runs per row for the selected type and may write updates along the way. With no rows, a
    ''' single registration check runs. Then, with rows present, a write pass runs; with no rows,
    ''' summary updates run instead. Every failed check shows a message and leaves the method
    ''' through Exit Sub, so later rows and later phases are skipped, while updates already run for
    ''' earlier rows stay in place.
    ''' </summary>
    Sub ProcessDetails()
        ' Phase one, the check pass; it is entered only when the grid has at least one row.
        If GetRowCount(GetGridRows(DetailGrid)) > 0 Then
            Dim modeText As String = GetText(TypeCombo)
            If CompareText(modeText, "KARCIS JALAN", False) = 0 Then
                ' This repeats the row-count test of the enclosing If, so it is always true when
                ' reached.
                If GetRowCount(GetGridRows(DetailGrid)) > 0 Then
                    For rowIndex As Integer = 0 To GetRowCount(GetGridRows(DetailGrid)) - 1
                        ' The is_tambahan cell goes through GetObjectValue, ParseObjectNumber and
                        ' RoundNumber before CInt, so a fractional or text number is rounded to an
                        ' integer before IsEntryPending sees it.
                        If IsEntryPending(CInt(RoundNumber(ParseObjectNumber(GetObjectValue(GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "is_tambahan"))))))) Then
                            ' Looks up the header ticket for this entity and ticket number; the
                            ' entity id is quoted as text, while the ticket number is joined
                            ' without quotes.
                            _sqlText = ObjectToString(ConcatObjects(
                                ConcatThree("select ID_karcis_jalan from ms_transaction_karcis_jalan where ID_entitas = '", IntToString(AppSettings.EntityId), "' and nomor_karcis_jalan = "),
                                GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "nomor_karcis_jalan"))))
                            ' ExecuteScalar returns the first column of the first row, here an
                            ' ID_karcis_jalan. Processing continues only when ToInt of that value
                            ' is exactly 1; any other value shows "Nomor tidak terdaftar" and ends
                            ' the whole method.
                            If ToInt(_dataAccess.ExecuteScalar(_sqlText)) <> 1 Then
                                ShowMessageBox("Nomor tidak terdaftar", MsgBoxStyle.Information, Nothing)
                                Exit Sub
                            End If
                            ' select * returns the detail row's first column, and the inner
                            ' updates run only when its integer value is greater than 1.
                            _sqlText = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(
                                "select*from [ms_transaction_tanda_terima_karcis_jalan_detail] where nomor_karcis_jalan = ",
                                GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "nomor_karcis_jalan"))),
                                " and no_transaksi = "),
                                ParseNumber(GetText(_totalLabel))))
                            If ToInt(_dataAccess.ExecuteScalar(_sqlText)) > 1 Then
                                ' The inner loop walks every grid row, not just rowIndex, so each
                                ' qualifying outer row rewrites the whole grid; with 3 rows of
                                ' which 2 qualify, each inner statement runs 2 × 3 = 6 times.
                                For innerIndex As Integer = 0 To GetRowCount(GetGridRows(DetailGrid)) - 1
                                    ' is_tambahan and rec_by_tambahan on the header ticket are
                                    ' both set to that grid row's no_transaksi.
                                    _sqlText = ObjectToString(ConcatObjects(
                                        "update ms_transaction_karcis_jalan set is_tambahan = @no_transaksi ,rec_by_tambahan = @no_transaksi where nomor_karcis_jalan = ",
                                        GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), innerIndex)), "nomor_karcis_jalan"))))
                                    _dataAccess.SetCommand(_sqlText, CType(CommandType.Text, CommandKind))
                                    _dataAccess.AddParameter("@no_transaksi", SqlDataType.varchar, GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), innerIndex)), "no_transaksi")), ParamDirection.Input, True)
                                    _dataAccess.ExecuteCommand()
                                    ' The container number is then written only to detail rows
                                    ' whose no_transaksi matches the _totalLabel number and whose
                                    ' status matches StatusBox.
                                    _sqlText = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(
                                        "update [ms_transaction_tanda_terima_karcis_jalan_detail] set nomor_kontainer = @nomor_kontainer where nomor_karcis_jalan = ",
                                        GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), innerIndex)), "nomor_karcis_jalan"))),
                                        " and no_transaksi = "),
                                        ParseNumber(GetText(_totalLabel))),
                                        " and status_truck = @status_truck"))
                                    _dataAccess.SetCommand(_sqlText, CType(CommandType.Text, CommandKind))
                                    _dataAccess.AddParameter("@nomor_kontainer", SqlDataType.varchar, GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), innerIndex)), "nomor_kontainer")), ParamDirection.Input, True)
                                    _dataAccess.AddParameter("@status_truck", SqlDataType.varchar, GetText(StatusBox), ParamDirection.Input, True)
                                    _dataAccess.ExecuteCommand()
                                Next
                            End If
                        End If
                        ' The second check uses IsEntryReviewed on the total_uang_jalan cell,
                        ' converted the same way as is_tambahan above; a row can pass both checks
                        ' and go through both blocks.
                        If IsEntryReviewed(CInt(RoundNumber(ParseObjectNumber(GetObjectValue(GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "total_uang_jalan"))))))) Then
                            _sqlText = ObjectToString(ConcatObjects(
                                ConcatThree("select ID_karcis_jalan from ms_transaction_karcis_jalan where ID_entitas = '", IntToString(AppSettings.EntityId), "' and nomor_karcis_jalan = "),
                                GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "nomor_karcis_jalan"))))
                            If ToInt(_dataAccess.ExecuteScalar(_sqlText)) <> 1 Then
                                ShowMessageBox("Nomor tidak terdaftar", MsgBoxStyle.Information, Nothing)
                                Exit Sub
                            End If
                            ' The realisation lookup is keyed by the row's ID_karcis_jalan, not
                            ' its ticket number, and requires realisasi_positioning_date to be
                            ' non-null. For comparison, SaveRecord sends a non-null
                            ' @realisasi_positioning_date only in its TM_ZENLETIX branch.
                            _sqlText = ObjectToString(ConcatObjects(ConcatObjects(
                                ConcatThree("select ID_realisasi_karcis_jalan from ms_transaction_realisasi_karcis_jalan where ID_entitas = '", IntToString(AppSettings.EntityId), "' and ID_karcis_jalan = "),
                                GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "ID_karcis_jalan"))),
                                " and realisasi_positioning_date is not null"))
                            ' As with the other scalar checks, the returned realisation ID must
                            ' convert to exactly 1, otherwise "Nomor tanggal positioning belum
                            ' ada" is shown and the method ends.
                            If ToInt(_dataAccess.ExecuteScalar(_sqlText)) <> 1 Then
                                ShowMessageBox("Nomor tanggal positioning belum ada", MsgBoxStyle.Information, Nothing)
                                Exit Sub
                            End If
                            _sqlText = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(
                                "select*from [ms_transaction_tanda_terima_karcis_jalan_detail] where nomor_karcis_jalan = ",
                                GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "nomor_karcis_jalan"))),
                                " and no_transaksi = "),
                                ParseNumber(GetText(_totalLabel))))
                            If ToInt(_dataAccess.ExecuteScalar(_sqlText)) > 1 Then
                                For innerIndex As Integer = 0 To GetRowCount(GetGridRows(DetailGrid)) - 1
                                    ' Keyed by ID_karcis_jalan. modified_by is filled from the
                                    ' @status_truck parameter, which carries the grid row's
                                    ' status_truck value.
                                    _sqlText = ObjectToString(ConcatObjects(
                                        "update [ms_transaction_tanda_terima_karcis_jalan_detail] set no_transaksi = @no_transaksi, modified_by = @status_truck where ID_karcis_jalan = ",
                                        GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), innerIndex)), "ID_karcis_jalan"))))
                                    _dataAccess.SetCommand(_sqlText, CType(CommandType.Text, CommandKind))
                                    _dataAccess.AddParameter("@no_transaksi", SqlDataType.varchar, GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), innerIndex)), "no_transaksi")), ParamDirection.Input, True)
                                    _dataAccess.AddParameter("@status_truck", SqlDataType.varchar, GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), innerIndex)), "status_truck")), ParamDirection.Input, True)
                                    _dataAccess.ExecuteCommand()
                                    _sqlText = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(
                                        "update [ms_transaction_tanda_terima_karcis_jalan_detail] set nomor_kontainer = @nomor_kontainer where nomor_karcis_jalan = ",
                                        GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), innerIndex)), "nomor_karcis_jalan"))),
                                        " and no_transaksi = "),
                                        ParseNumber(GetText(_totalLabel))),
                                        " and status_truck = @status_truck"))
                                    _dataAccess.SetCommand(_sqlText, CType(CommandType.Text, CommandKind))
                                    _dataAccess.AddParameter("@nomor_kontainer", SqlDataType.varchar, GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), innerIndex)), "nomor_kontainer")), ParamDirection.Input, True)
                                    _dataAccess.AddParameter("@status_truck", SqlDataType.varchar, GetText(StatusBox), ParamDirection.Input, True)
                                    _dataAccess.ExecuteCommand()
                                Next
                            End If
                        End If
                        ' Runs at the end of every outer iteration and compares nomor_karcis_jalan
                        ' with the _totalLabel number. Unless the returned detail ID converts to
                        ' 1, "Nomor sudah terdaftar" is shown and the method ends.
                        _sqlText = ConcatTwo("select ID_tanda_terima_karcis_jalan_detail from ms_transaction_tanda_terima_karcis_jalan_detail where nomor_karcis_jalan = ",
                           NumberToString(ParseNumber(GetText(_totalLabel))))
                        If ToInt(_dataAccess.ExecuteScalar(_sqlText)) <> 1 Then
                            ShowMessageBox("Nomor sudah terdaftar", MsgBoxStyle.Information, Nothing)
                            Exit Sub
                        End If
                    Next
                End If
            ElseIf CompareText(modeText, "TANDA TERIMA TITIP", False) = 0 Then
                If GetRowCount(GetGridRows(DetailGrid)) > 0 Then
                    For rowIndex As Integer = 0 To GetRowCount(GetGridRows(DetailGrid)) - 1
                        ' In "TANDA TERIMA TITIP" mode the registration check runs only when
                        ' StatusBox reads "MUAT". Its query filters on is_cancel = '0' instead of
                        ' the entity id used in the "KARCIS JALAN" branch.
                        If CompareText(GetText(StatusBox), "MUAT", False) = 0 Then
                            _sqlText = ObjectToString(ConcatObjects("select ID_karcis_jalan from ms_transaction_karcis_jalan  where is_cancel = '0' AND nomor_karcis_jalan = ",
                                GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "nomor_karcis_jalan"))))
                            If ToInt(_dataAccess.ExecuteScalar(_sqlText)) <> 1 Then
                                ShowMessageBox("Nomor tidak terdaftar", MsgBoxStyle.Information, Nothing)
                                Exit Sub
                            End If
                        End If
                        ' Unlike the "KARCIS JALAN" lookups, this one also requires is_void = '0',
                        ' so voided detail rows do not trigger the inner updates.
                        _sqlText = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(
                            "select * from ms_transaction_tanda_terima_karcis_jalan_detail where nomor_karcis_jalan = ",
                            GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "nomor_karcis_jalan"))),
                            " and no_transaksi = "),
                            ParseNumber(GetText(_totalLabel))),
                            " and is_void = '0'"))
                        If ToInt(_dataAccess.ExecuteScalar(_sqlText)) > 1 Then
                            For innerIndex As Integer = 0 To GetRowCount(GetGridRows(DetailGrid)) - 1
                                _sqlText = ObjectToString(ConcatObjects(
                                    "update [ms_transaction_tanda_terima_karcis_jalan_detail] set no_transaksi = @no_transaksi ,status_truck = @status_truck where nomor_karcis_jalan = ",
                                    GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), innerIndex)), "nomor_karcis_jalan"))))
                                _dataAccess.SetCommand(_sqlText, CType(CommandType.Text, CommandKind))
                                _dataAccess.AddParameter("@no_transaksi", SqlDataType.varchar, GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), innerIndex)), "no_transaksi")), ParamDirection.Input, True)
                                _dataAccess.AddParameter("@status_truck", SqlDataType.varchar, GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), innerIndex)), "status_truck")), ParamDirection.Input, True)
                                _dataAccess.ExecuteCommand()
                                ' The second inner update is keyed by ID_karcis_jalan here, while
                                ' the "KARCIS JALAN" branch keys the same update by
                                ' nomor_karcis_jalan.
                                _sqlText = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(
                                    "update [ms_transaction_tanda_terima_karcis_jalan_detail] set nomor_kontainer = @nomor_kontainer where ID_karcis_jalan = ",
                                    GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), innerIndex)), "ID_karcis_jalan"))),
                                    " and no_transaksi = "),
                                    ParseNumber(GetText(_totalLabel))),
                                    " and status_truck = @status_truck"))
                                _dataAccess.SetCommand(_sqlText, CType(CommandType.Text, CommandKind))
                                _dataAccess.AddParameter("@nomor_kontainer", SqlDataType.varchar, GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), innerIndex)), "nomor_kontainer")), ParamDirection.Input, True)
                                _dataAccess.AddParameter("@status_truck", SqlDataType.varchar, GetText(StatusBox), ParamDirection.Input, True)
                                _dataAccess.ExecuteCommand()
                            Next
                        End If
                    Next
                    ' In this branch the registration check runs once after the loop, not once per
                    ' row.
                    _sqlText = ConcatTwo("select ID_tanda_terima_karcis_jalan_Detail from ms_transaction_tanda_terima_karcis_jalan_detail where nomor_karcis_jalan = ",
                        NumberToString(ParseNumber(GetText(_totalLabel))))
                    If ToInt(_dataAccess.ExecuteScalar(_sqlText)) <> 1 Then
                        ShowMessageBox("Nomor sudah terdaftar", MsgBoxStyle.Information, Nothing)
                        Exit Sub
                    End If
                End If
            End If
        End If
        ' Phase two: with an empty grid, the detail ID for the _totalLabel number must still
        ' convert to 1, otherwise the method ends before the summary updates of phase four.
        If GetRowCount(GetGridRows(DetailGrid)) = 0 Then
            _sqlText = ConcatTwo("select ID_tanda_terima_karcis_jalan_detail from [ms_transaction_tanda_terima_karcis_jalan_detail] where nomor_karcis_jalan = ",
                NumberToString(ParseNumber(GetText(_totalLabel))))
            If ToInt(_dataAccess.ExecuteScalar(_sqlText)) <> 1 Then
                ShowMessageBox("Nomor sudah terdaftar", MsgBoxStyle.Information, Nothing)
                Exit Sub
            End If
        End If
        ' Phase three, the write pass; it is reached only if every check above passed, because
        ' each failure exits the method.
        If GetRowCount(GetGridRows(DetailGrid)) > 0 Then
            Dim typeText As String = GetText(TypeCombo)
            If CompareText(typeText, "TANDA TERIMA TITIP", False) = 0 Then
                If GetRowCount(GetGridRows(DetailGrid)) > 0 Then
                    For rowIndex As Integer = 0 To GetRowCount(GetGridRows(DetailGrid)) - 1
                        ' ticketId is read as Double and turned back into text with NumberToString
                        ' when embedded in the SQL below.
                        Dim ticketId As Double = 0
                        _sqlText = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(
                            "select ID_karcis_jalan from ms_transaction_karcis_jalan where ID_karcis_jalan = ",
                            GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "ID_karcis_jalan"))),
                            " and no_transaksi = "),
                            ParseNumber(GetText(_totalLabel))))
                        ticketId = ToDouble(_dataAccess.ExecuteScalar(_sqlText))
                        ' Only rows seen while StatusBox reads "MUAT" get the header, detail and
                        ' extra-realisation updates; other statuses leave the loop body empty.
                        If CompareText(GetText(StatusBox), "MUAT", False) = 0 Then
                            ' Both is_tambahan and rec_by_tambahan are set to the looked-up ticket
                            ' id, quoted as text, on the header with the row's ID_karcis_jalan.
                            _sqlText = ObjectToString(ConcatObjects(
                                ConcatAll(New String() {"update ms_transaction_karcis_jalan set is_tambahan = '", NumberToString(ticketId), "', rec_by_tambahan= '", NumberToString(ticketId), "' where ID_karcis_jalan = "}),
                                GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "ID_karcis_jalan"))))
                            _dataAccess.ExecuteSql(_sqlText)
                            _sqlText = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(
                                "update ms_transaction_karcis_jalan_detail set is_tambahan = '1' where nomor_karcis_jalan = ",
                                GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "nomor_karcis_jalan"))),
                                " and no_transaksi = "),
                                ParseNumber(GetText(_totalLabel))))
                            _dataAccess.ExecuteSql(_sqlText)
                            ' keterangan comes from BuildDetailSummary for the row's
                            ' ID_karcis_jalan, and importir is set to the current entity id. Only
                            ' non-void extra-realisation rows for the ticket number change.
                            _sqlText = ObjectToString(ConcatObjects(ConcatObjects(
                                ConcatAll(New String() {"update ms_transaction_realisasi_karcis_jalan_tambahan set keterangan = '", BuildDetailSummary(ToInt(GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "ID_karcis_jalan")))), "', importir = '", IntToString(AppSettings.EntityId), "' where nomor_karcis_jalan = "}),
                                GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "nomor_karcis_jalan"))),
                                " and is_void = '0'"))
                            _dataAccess.ExecuteSql(_sqlText)
                        End If
                    Next
                    ' Runs once after the loop. For example, with _totalLabel at 7 the text
                    ' becomes "... set total_pendapatan_bongkar_muat =7 where no_transaksi = 7",
                    ' so the income column takes the same number used to select the rows.
                    _sqlText = ConcatFour("update ms_transaction_tanda_terima_karcis_jalan_detail set total_pendapatan_bongkar_muat =", NumberToString(ParseNumber(GetText(_totalLabel))), " where no_transaksi = ", NumberToString(ParseNumber(GetText(_totalLabel))))
                    _dataAccess.ExecuteSql(_sqlText)
                End If
            ElseIf CompareText(typeText, "KARCIS JALAN", False) = 0 Then
                If GetRowCount(GetGridRows(DetailGrid)) > 0 Then
                    For rowIndex As Integer = 0 To GetRowCount(GetGridRows(DetailGrid)) - 1
                        ' For a pending row, the header ticket id is looked up by number and
                        ' transaction, written into the header's extra flags, flagged on the
                        ' positioning truck detail, and an importir text is built for the extra
                        ' realisation.
                        If IsEntryPending(CInt(RoundNumber(ParseObjectNumber(GetObjectValue(GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "is_tambahan"))))))) Then
                            Dim ticketId As Double = 0
                            _sqlText = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(
                                "select ID_karcis_jalan from ms_transaction_karcis_jalan where nomor_karcis_jalan = ",
                                GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "nomor_karcis_jalan"))),
                                " and no_transaksi = "),
                                ParseNumber(GetText(_totalLabel))))
                            ticketId = ToDouble(_dataAccess.ExecuteScalar(_sqlText))
                            _sqlText = ObjectToString(ConcatObjects(
                                ConcatAll(New String() {"update ms_transaction_karcis_jalan set is_tambahan = '", NumberToString(ticketId), "' ,rec_by_tambahan = '", NumberToString(ticketId), "' where nomor_karcis_jalan = "}),
                                GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "nomor_karcis_jalan"))))
                            _dataAccess.ExecuteSql(_sqlText)
                            _sqlText = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(
                                "update ms_transaction_positioning_truck_detail set is_tambahan = '1' where nomor_karcis_jalan = ",
                                GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "nomor_karcis_jalan"))),
                                " and no_transaksi = "),
                                ParseNumber(GetText(_totalLabel))))
                            _dataAccess.ExecuteSql(_sqlText)
                            ' BuildItemText receives the ticket number and total_uang_jalan, each
                            ' parsed and rounded to Integer, so a ticket number that is not
                            ' numeric reaches it as whatever ParseObjectNumber returns.
                            _sqlText = ObjectToString(ConcatObjects(ConcatObjects(
                                ConcatThree("update ms_transaction_realisasi_karcis_jalan_tambahan set importir = '",
                                            BuildItemText(CInt(RoundNumber(ParseObjectNumber(GetObjectValue(GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "nomor_karcis_jalan")))))),
                                                          CInt(RoundNumber(ParseObjectNumber(GetObjectValue(GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "total_uang_jalan"))))))),
                                            "' where nomor_karcis_jalan = "),
                                GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "nomor_karcis_jalan"))),
                                " and is_void = '0'"))
                            _dataAccess.ExecuteSql(_sqlText)
                        End If
                        ' This pass tests is_tambahan with IsEntryReviewed, whereas the check pass
                        ' tested total_uang_jalan with the same function.
                        If IsEntryReviewed(CInt(RoundNumber(ParseObjectNumber(GetObjectValue(GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "is_tambahan"))))))) Then
                            Dim ticketId As Double = 0
                            _sqlText = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(
                                "select ID_karcis_jalan from ms_transaction_karcis_jalan where nomor_karcis_jalan = ",
                                GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "nomor_karcis_jalan"))),
                                " and no_transaksi = "),
                                ParseNumber(GetText(_totalLabel))))
                            ticketId = ToDouble(_dataAccess.ExecuteScalar(_sqlText))
                            ' Overwrites both no_transaksi and rec_order of the detail rows for
                            ' this ticket number with the looked-up ticket id.
                            _sqlText = ObjectToString(ConcatObjects(
                                ConcatAll(New String() {"update [ms_transaction_tanda_terima_karcis_jalan_detail] set no_transaksi = '", NumberToString(ticketId), "', rec_order = '", NumberToString(ticketId), "' where nomor_karcis_jalan = "}),
                                GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "nomor_karcis_jalan"))))
                            _dataAccess.ExecuteSql(_sqlText)
                            _sqlText = ObjectToString(ConcatObjects(ConcatObjects(ConcatObjects(
                                "update ms_transaction_karcis_jalan_detail set is_tambahan = '1' where nomor_karcis_jalan = ",
                                GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "nomor_karcis_jalan"))),
                                " and no_transaksi = "),
                                ParseNumber(GetText(_totalLabel))))
                            _dataAccess.ExecuteSql(_sqlText)
                            ' keterangan is built by BuildItemText from the ticket number and the
                            ' is_tambahan value, and importir is set to the entity id.
                            _sqlText = ObjectToString(ConcatObjects(ConcatObjects(
                                ConcatAll(New String() {"update ms_transaction_realisasi_karcis_jalan_tambahan set keterangan = '",
                                                        BuildItemText(CInt(RoundNumber(ParseObjectNumber(GetObjectValue(GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "nomor_karcis_jalan")))))),
                                                                      CInt(RoundNumber(ParseObjectNumber(GetObjectValue(GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "is_tambahan"))))))),
                                                        "', importir = '", IntToString(AppSettings.EntityId), "' where nomor_karcis_jalan = "}),
                                GetCellValue(GetCellByName(GetCells(GetRowAtIndex(GetGridRows(DetailGrid), rowIndex)), "nomor_karcis_jalan"))),
                                " and is_void = '0'"))
                            _dataAccess.ExecuteSql(_sqlText)
                        End If
                        ' Sits inside the row loop, so the same header update runs once per grid
                        ' row. is_tambahan is joined into the text as the _totalLabel number,
                        ' while rec_by_tambahan is bound as a float parameter from _amountBox.
                        _sqlText = ConcatThree(ConcatFour("update ms_transaction_karcis_jalan set is_tambahan = ", NumberToString(ParseNumber(GetText(_totalLabel))), ", rec_by_tambahan= ", "@rec_by_tambahan"), " where no_transaksi = ", NumberToString(ParseNumber(GetText(_totalLabel))))
                        _dataAccess.SetCommand(_sqlText, CType(CommandType.Text, CommandKind))
                        _dataAccess.AddParameter("@rec_by_tambahan", SqlDataType.float, ParseNumber(GetText(_amountBox)), ParamDirection.Input, True)
                        _dataAccess.ExecuteCommand()
                        ' Also repeated for each row; running it n times leaves the same result as
                        ' running it once.
                        _sqlText = ConcatFour("update ms_transaction_tanda_terima_karcis_jalan_detail set total_pendapatan_bongkar_muat = ", NumberToString(ParseNumber(GetText(_totalLabel))), " where no_transaksi = ", NumberToString(ParseNumber(GetText(_totalLabel))))
                        _dataAccess.ExecuteSql(_sqlText)
                    Next
                End If
            End If
        End If
        ' Phase four, for an empty grid: the "KARCIS JALAN" type also updates the header inline
        ' with both numbers, and the income update below runs for any type.
        If GetRowCount(GetGridRows(DetailGrid)) = 0 Then
            If CompareText(GetText(TypeCombo), "KARCIS JALAN", False) = 0 Then
                _sqlText = ConcatThree(ConcatFour("update ms_transaction_karcis_jalan set is_tambahan = ", NumberToString(ParseNumber(GetText(_totalLabel))), ", rec_by_tambahan= ", NumberToString(ParseNumber(GetText(_amountBox)))), " where no_transaksi = ", NumberToString(ParseNumber(GetText(_totalLabel))))
                _dataAccess.ExecuteSql(_sqlText)
            End If
            _sqlText = ConcatFour("update ms_transaction_tanda_terima_karcis_jalan_detail set total_pendapatan_bongkar_muat =", NumberToString(ParseNumber(GetText(_totalLabel))), " where no_transaksi = ", NumberToString(ParseNumber(GetText(_totalLabel))))
            _dataAccess.ExecuteSql(_sqlText)
        End If
    End Sub
#End Region

#Region "Load Default "
    ''' <summary>
    ''' Sets the form to its idle state: loads the last entity key, fills the employee combo (joined
    ''' with active users) and the driver combo (is_supir = '1') for the current entity, and sets
    ''' the date range from the configured period. It then calls SaveRecord with the default filter
    ''' and enables only Add, Print, Close and the records grid.
    ''' </summary>
    Sub InitializeForm()
        _currentKey = CountByCode("SELECT ID_get_last_entitas")
        FillComboFromColumns(DetailTypeCombo, ConcatThree("SELECT ms_user.ID_karyawan, ms_karyawan.nama_karyawan FROM ms_karyawan INNER JOIN " & "ms_user ON ms_karyawan.ID_karyawan = ms_user.ID_karyawan WHERE ms_karyawan.is_cancel = '0' and ms_user.is_cancel = '0'  and ms_karyawan.ID_entitas = ",
                                            IntToString(AppSettings.EntityId), " ORDER BY ms_karyawan.nama_karyawan"))
        FillComboFromColumns(FilterCombo, ConcatThree("SELECT * FROM ms_karyawan WHERE is_cancel = '0' and is_supir ='1' and ID_entitas = ", IntToString(AppSettings.EntityId), " ORDER BY nama_karyawan"))
        ' Index -1 leaves the employee combo with no selection after it is filled.
        SetSelectedIndex(DetailTypeCombo, -1)
        SetDateValue(DetailToPicker, AppSettings.PeriodEnd)
        SetDateValue(DetailFromPicker, AppSettings.PeriodStart)
        ' CancelEdit and DiscardChanges repeat this same call before clearing the inputs.
        SaveRecord(AppSettings.DefaultFilter)
        SetControlEnabled(AddButton, True)
        SetControlEnabled(EditButton, False)
        SetControlEnabled(SaveButton, False)
        SetControlEnabled(DiscardButton, False)
        SetControlEnabled(PrintButton, True)
        SetControlEnabled(CloseButton, True)
        SetControlEnabled(RecordsGrid, True)
        ' The detail group stays locked until EnterEditMode or EnterViewMode opens it.
        SetControlEnabled(DetailsGroup, False)
    End Sub
#End Region

#Region "Entry / Edit First Method"
    ''' <summary>
    ''' Opens the form for new input: type and status become editable, the records grid and Add/Edit
    ''' are locked, and Save is enabled. The DetailsTab page is disabled while MainTabs switches to
    ''' DetailTab, and _formMode becomes 1.
    ''' </summary>
    Sub EnterEditMode()
        SetControlEnabled(DetailsGroup, True)
        SetControlEnabled(TypeCombo, True)
        SetControlEnabled(StatusBox, True)
        SetControlEnabled(RecordsGrid, False)
        SetControlEnabled(AddButton, False)
        SetControlEnabled(EditButton, False)
        SetControlEnabled(SaveButton, True)
        SetControlEnabled(DiscardButton, False)
        SetControlEnabled(PrintButton, True)
        SetControlEnabled(CloseButton, True)
        SetTabEnabled(DetailsTab, False)
        SetSelectedTab(MainTabs, DetailTab)
        ' Resetting CategoryCombo to its first item means SaveRecord's vehicle-number parameter
        ' has a value even if the user never opens the combo.
        SetSelectedIndex(CategoryCombo, 0)
        FocusControl(TypeCombo)
        _formMode = 1
    End Sub
#End Region

#Region "Entry / Edit Second Method"
    ''' <summary>
    ''' Opens an existing entry with type and status locked but the detail group editable; the
    ''' DetailsTab page is enabled and selected, and _formMode becomes 0. Button states match
    ''' EnterEditMode.
    ''' </summary>
    Sub EnterViewMode()
        SetControlEnabled(TypeCombo, False)
        SetControlEnabled(StatusBox, False)
        SetControlEnabled(DetailsGroup, True)
        SetControlEnabled(RecordsGrid, False)
        SetControlEnabled(AddButton, False)
        SetControlEnabled(EditButton, False)
        SetControlEnabled(SaveButton, True)
        SetControlEnabled(DiscardButton, False)
        SetControlEnabled(PrintButton, True)
        SetControlEnabled(CloseButton, True)
        SetTabEnabled(DetailsTab, True)
        SetSelectedTab(MainTabs, DetailsTab)
        FocusControl(TypeCombo)
        _formMode = 0
    End Sub
#End Region

#Region "Clear"
    ''' <summary>
    ''' Returns the form to idle: restores InitializeForm's button layout, empties every input box
    ''' and both detail grids, resets labels, reloads the driver combo, and sets _formMode to -1.
    ''' </summary>
    Sub ClearInputs()
        SetControlEnabled(DetailsGroup, False)
        SetControlEnabled(RecordsGrid, True)
        SetControlEnabled(AddButton, True)
        SetControlEnabled(EditButton, False)
        SetControlEnabled(SaveButton, False)
        SetControlEnabled(DiscardButton, False)
        SetControlEnabled(PrintButton, True)
        SetControlEnabled(CloseButton, True)
        FocusControl(AddButton)
        ClearTextBox(CityTextBox)
        ClearTextBox(ReferenceTextBox)
        ClearTextBox(_amountBox)
        ClearTextBox(NotesTextBox)
        ClearTextBox(DescriptionTextBox)
        ClearTextBox(GrossTextBox)
        ClearTextBox(AmountTextBox)
        ClearTextBox(NameTextBox)
        ClearTextBox(CodeTextBox)
        ClearGridRows(GetGridRows(HistoryGrid))
        ClearGridRows(GetGridRows(DetailGrid))
        SetSelectedIndex(CategoryCombo, 0)
        SetText(InfoLabel, "")
        SetText(NameLabel, "")
        ' The label is set to the text of 0 rather than emptied, so Val in SaveRecord and
        ' ParseNumber in LoadRecords both read zero.
        SetText(AdvanceLabel, IntToString(0))
        ' The driver list is re-queried on every clear, so drivers added or cancelled since the
        ' form opened are picked up.
        FillComboFromColumns(FilterCombo, ConcatThree("SELECT * FROM ms_karyawan WHERE is_cancel = '0' and is_supir ='1' and ID_entitas = ", IntToString(AppSettings.EntityId), " order by nama_karyawan"))

        ' -1 is the idle value that lets ConfirmClose close without asking; EnterEditMode sets 1
        ' and EnterViewMode sets 0.
        _formMode = -1
    End Sub
#End Region

#Region "Exit"
    ''' <summary>
    ''' Same two steps as DiscardChanges: the default-filter SaveRecord call, then ClearInputs.
    ''' </summary>
    Sub CancelEdit()
        SaveRecord(AppSettings.DefaultFilter)
        ClearInputs()
    End Sub
#End Region

#Region "Clear Input"
    Sub DiscardChanges()
        SaveRecord(AppSettings.DefaultFilter)
        ClearInputs()
    End Sub
#End Region

#Region "Reset"
    ''' <summary>
    ''' Unlike CancelEdit and DiscardChanges, this clears the inputs without the SaveRecord call.
    ''' </summary>
    Sub ResetFields()
        ClearInputs()
    End Sub
#End Region

#Region "Keluar"
    ''' <summary>
    ''' Closes at once when _formMode is -1, the idle state set by ClearInputs. In mode 0 or 1, or
    ''' any other value, it asks first and closes only on Yes.
    ''' </summary>
    Sub ConfirmClose()
        If _formMode = -1 Then
            CloseForm(Me)
        ElseIf ShowMessageBox("Keluar dari form ini ? ", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            CloseForm(Me)
        End If
    End Sub
#End Region

End Class

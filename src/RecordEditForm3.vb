''' <summary>
''' Lists records in a DevExpress grid and lets the user add, edit, delete or bulk-load them through
''' stored procedures on the shared db object. On load, LoadScreen fills the combos and the grid and
''' puts the buttons in browse state; Add, Edit or a grid double-click then unlocks the inputs.
''' Clicking a row or moving with the keys copies that row into the inputs via LoadSelectedRow. Save
''' validates the inputs and then calls SaveRecord or UpdateRecord, and each of these runs a second
''' procedure through LogChange or LogChangeDetail. The mode field (-1 browse, 1 add, 0 edit) and
''' the _lblRecordId text are the state these steps pass between them. The sql field is reused as
''' scratch space by nearly every method.
''' </summary>
Public Class RecordEditForm3
    ''' <summary>
    ''' Backing store for the grid. ApplyFilter clears and refills it, and the grid is bound to its
    ''' first table's DefaultView, so a refill shows up without rebinding.
    ''' </summary>
    Dim dsRecords As DataSet = New DataSet
    ''' <summary>
    ''' Holds the list LoadLookupLists binds to _cboCategory, cleared before each fill.
    ''' </summary>
    Dim dsLookup As DataSet = New DataSet
    ''' <summary>
    ''' Single data-access object shared by every method. Each stored-procedure call must run in
    ''' order: SetCommand, then AddParameter for each parameter, then ExecuteCommand.
    ''' </summary>
    Dim db As DataAccess3 = New DataAccess3
    ''' <summary>
    ''' Scratch query text. Almost every method overwrites it, so its value only means something
    ''' right after it is assigned.
    ''' </summary>
    Dim sql As String
    ''' <summary>
    ''' Edit state: -1 browsing, 1 adding, 0 editing. _btnSave_Click, IsDuplicate, CloseForm and
    ''' _txtCode_TextChanged all branch on it.
    ''' </summary>
    Dim mode As Integer = -1
    ''' <summary>
    ''' Receives the code returned by the lookup in IsDuplicate, which compares it with the typed
    ''' code.
    ''' </summary>
    Dim resultText As String
    ''' <summary>
    ''' Shared by every box Numeric_KeyPress handles. It is reset whenever the focused box holds no
    ''' dot, so one dot is allowed per box.
    ''' </summary>
    Dim dotEntered As Boolean = False
    ''' <summary>
    ''' Set to True while _exportDialog_FileOk feeds file rows through the add and save handlers,
    ''' and back to False once the loop finishes.
    ''' </summary>
    Dim importing As Boolean = False

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' SQL literal, e.g. O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Doubles each closing bracket so the value can sit inside a [...] identifier, e.g. a]b
    ''' becomes a]]b.
    ''' </summary>
    Private Function SqlName(ByVal value As String) As String
        Return Replace(value, "]", "]]")
    End Function

    ''' <summary>
    ''' Hides or renames grid columns by name, so it must run after ApplyFilter has bound a table
    ''' that has all these columns. LoadScreen keeps that order.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        _gridViewRecords.Columns("Kode Transaksi").Visible = False
        ' Only captions change here. The underlying column names are still the ones used in
        ' queries and in GetFocusedRowCellValue.
        _gridViewRecords.Columns("Jenis Transaksi").Caption = "JENIS"
        _gridViewRecords.Columns("Nominal").Caption = "NOMINAL"
        _gridViewRecords.Columns("Kd. Kendaraan").Caption = "KODE PILOT"
        _gridViewRecords.Columns("Nama Pilot").Caption = "NAMA PILOT"
        _gridViewRecords.Columns("Jabatan Pk").Visible = False
        _gridViewRecords.Columns("Pendapatan").Visible = False
        _gridViewRecords.Columns("Cnt. Kasbk").Visible = False
        _gridViewRecords.Columns("Mdl Kndr").Visible = False
        _gridViewRecords.Columns("Antar Jemput").Visible = False
        _gridViewRecords.Columns("Kuli").Caption = "O/T"
        _gridViewRecords.Columns("Mandan Kep").Visible = False
        _gridViewRecords.Columns("Service Cr").Visible = False
        _gridViewRecords.Columns("Nm Mobil").Visible = False
        _gridViewRecords.Columns("Jenis Kntk").Visible = False
        _gridViewRecords.Columns("Cmpr Blt").Visible = False
        _gridViewRecords.Columns("BK PPd").Visible = False
        _gridViewRecords.Columns("BK PJk").Visible = False
        _gridViewRecords.Columns("KP Sert").Visible = False
        _gridViewRecords.Columns("KP Mesin").Visible = False
        _gridViewRecords.Columns("T. Makan").Visible = False
        _gridViewRecords.Columns("KP Gaji").Visible = False
        _gridViewRecords.Columns("Upah Trans").Visible = False
        _gridViewRecords.Columns("Mdl Mesin").Visible = False
        _gridViewRecords.Columns("Mandan KL").Visible = False
        _gridViewRecords.Columns("Mandan P K").Visible = False
        _gridViewRecords.Columns("KP Pilot").Visible = False
        _gridViewRecords.Columns("User Code").Visible = False
        _gridViewRecords.Columns("Angsuran").Visible = False
        _gridViewRecords.Columns("").Visible = False
        _gridViewRecords.Columns("").Visible = False
        _gridViewRecords.Columns("").Visible = False
        _gridViewRecords.Columns("").Visible = False
    End Sub

    ''' <summary>
    ''' Rebuilds the grid query from the current control values, reloads dsRecords, rebinds the grid
    ''' and sets the footer count. It runs on every _txtNote change, on Refresh, and after save,
    ''' cancel or import.
    ''' </summary>
    Public Sub ApplyFilter(ByVal namaTable As String)
        ' kondisi collects extra text that is appended after the branch number in the WHERE
        ' clause.
        Dim kondisi As String = ""
        ' Only a non-empty combo text adds to kondisi, and its quotes are doubled by SqlText
        ' first.
        If _cboSubcategoryA.Text <> "" Then
            kondisi = "" + SqlText(_cboSubcategoryA.Text) + "'"
        End If
        If _cboSubcategoryB.Text <> "" Then
            kondisi = kondisi + "" + SqlText(_cboSubcategoryB.Text) + ""
        End If
        ' Either state of the include-closed box appends a fragment to kondisi, so the box always
        ' takes part in the query.
        If Not _chkIncludeClosed.Checked Then
            kondisi = kondisi + ""
        Else
            kondisi = kondisi + ""
        End If
        ' Clearing first keeps rows from the previous query from piling up in the table the grid
        ' shows.
        dsRecords.Clear()
        ' The table name comes from the trimmed _txtNote text, and the rows are limited to the
        ' current branch number in the Angsuran column.
        sql = "SELECT * FROM [" + SqlName(SqlText(Trim(_txtNote.Text))) + "] where Angsuran = '" + CStr(AppSettings.BranchNo) + kondisi
        db.FillDataSet(sql, dsRecords)
        ' Binding requires FillDataSet to have produced at least one table. Tables(0) is read
        ' without a check.
        _gridRecords.DataSource = dsRecords.Tables(0).DefaultView
        ' Auto width is turned off so BestFitColumns can size each column to its content instead
        ' of squeezing all of them into the view.
        _gridViewRecords.OptionsView.ColumnAutoWidth = False
        _gridViewRecords.BestFitColumns()
        ' Adds a row-count footer under this column. With 12 rows it reads "Nb: 12".
        _gridViewRecords.Columns("Jenis Transaksi").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        _gridViewRecords.Columns("Jenis Transaksi").SummaryItem.DisplayFormat = "Nb: {0}"
    End Sub

    ''' <summary>
    ''' Fills _cboCategory from the table named by AppSettings.bwih, limited to rows whose
    ''' vehicle-code column equals the branch number, with the Antar Jemput column as the value.
    ''' </summary>
    Public Sub LoadLookupLists()
        dsLookup.Clear()
        sql = "SELECT * FROM [" + AppSettings.bwih + "] where [Kd. Kendaraan] = '" + CStr(AppSettings.BranchNo) + "'"
        db.FillDataSet(sql, dsLookup)
        _cboCategory.DataSource = dsLookup.Tables(0).DefaultView
        _cboCategory.DisplayMember = ""
        _cboCategory.ValueMember = "Antar Jemput"
    End Sub

    ''' <summary>
    ''' Binds a combo to a fresh result set. The query must return at least two columns, because
    ''' column 0 becomes the value and column 1 the display text.
    ''' </summary>
    Public Sub BindComboBox(ByVal combo As ComboBox, ByVal query As String)
        Dim dtFokus As System.Data.DataSet = New System.Data.DataSet
        dtFokus.Clear()
        sql = query
        db.FillDataSet(sql, dtFokus)
        combo.DataSource = dtFokus.Tables(0).DefaultView
        ' Setting ValueMember and DisplayMember after DataSource means the combo's SelectedValue
        ' yields column 0 of the chosen row, which is what SaveRecord passes as @kode_pilot.
        combo.ValueMember = dtFokus.Tables(0).Columns(0).ToString
        combo.DisplayMember = dtFokus.Tables(0).Columns(1).ToString
        dtFokus.Dispose()
    End Sub

    ''' <summary>
    ''' Adds a placeholder entry and then the text of column 1 of every returned row. Entries go
    ''' after whatever the combo already holds, and column 0 is not kept.
    ''' </summary>
    Public Sub FillComboItems(ByVal combo As ComboBox, ByVal query As String)
        Dim dtFokus As System.Data.DataSet = New System.Data.DataSet
        dtFokus.Clear()
        sql = query
        db.FillDataSet(sql, dtFokus)
        ' The placeholder lands at index 0, which is why LoadScreen selects index 0 right after
        ' the first fill.
        combo.Items.Add("----- Pilih Status -----")
        For ax = 0 To dtFokus.Tables(0).Rows.Count - 1
            combo.Items.Add(dtFokus.Tables(0).Rows(ax).Item(1))
        Next
        dtFokus.Dispose()
    End Sub

    ''' <summary>
    ''' Inserts the record by calling the strjurnalothernew procedure with the form's values, in the
    ''' fixed parameter order below. For the two cash types it then logs the detail values through
    ''' LogChange.
    ''' </summary>
    Public Sub SaveRecord()
        db.SetCommand("Download.strjurnalothernew", CommandKind.StoredProcedure)
        db.AddParameter("@tgl_trans", SqlDataType.varchar, Trim(_txtCode.Text), ParamDirection.Input, True)
        db.AddParameter("@jenis", SqlDataType.varchar, _cboType.Text, ParamDirection.Input, True)
        db.AddParameter("@kredit", SqlDataType.varchar, Trim(_txtAmountFrom.Text), ParamDirection.Input, True)
        db.AddParameter("@no_bukti", SqlDataType.varchar, Trim(_txtAmountTo.Text), ParamDirection.Input, True)
        ' These six parameters are always sent as null, so the form never supplies these dates or
        ' the two binary fields.
        db.AddParameter("@tgl_jatuh_tempo", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("@tgl_kas_masuk", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("@tgl_proses", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("@tgl_input", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("@foto_perjalanan", SqlDataType.varbinary, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("@foto_tujuan", SqlDataType.varbinary, DBNull.Value, ParamDirection.Input, True)
        ' SelectedValue is column 0 of the chosen category row. _btnSave_Click refuses to save
        ' when no category is selected.
        db.AddParameter("@kode_pilot", SqlDataType.int, _cboCategory.SelectedValue, ParamDirection.Input, True)
        db.AddParameter("@jabatan_pilot", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        db.AddParameter("@aktiv", SqlDataType.Bit, _chkActive.Checked, ParamDirection.Input, True)
        db.AddParameter("@nama", SqlDataType.varchar, Trim(_txtRatioC.Text), ParamDirection.Input, True)
        db.AddParameter("@no_sertifikat", SqlDataType.varchar, Trim(_txtRatioB.Text), ParamDirection.Input, True)
        db.AddParameter("@pendapatan", SqlDataType.varchar, Trim(_txtRatioA.Text), ParamDirection.Input, True)
        db.AddParameter("@pendapatan_service", SqlDataType.varchar, Trim(_txtRemark.Text), ParamDirection.Input, True)
        db.AddParameter("@kode_service", SqlDataType.varchar, Trim(_txtAlias.Text), ParamDirection.Input, True)
        db.AddParameter("@kd_sertifikat", SqlDataType.varchar, Trim(_txtExternalId.Text), ParamDirection.Input, True)
        db.AddParameter("@no_rekening", SqlDataType.varchar, Trim(_txtReference.Text), ParamDirection.Input, True)
        ' Each optional date follows the same rule: a ticked picker sends its value, an unticked
        ' one sends DBNull.
        If _dtpReceived.Checked Then
            db.AddParameter("@tgl_oj", SqlDataType.DateTime, _dtpReceived.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("@tgl_oj", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If _dtpOpened.Checked Then
            ' Unlike the other pickers, this one passes Value (a DateTime) rather than its display
            ' Text.
            db.AddParameter("@tgl_service", SqlDataType.DateTime, _dtpOpened.Value, ParamDirection.Input, True)
        Else
            db.AddParameter("@tgl_service", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        db.AddParameter("@angsuran_mobil", SqlDataType.varchar, Trim(_txtLot.Text), ParamDirection.Input, True)
        db.AddParameter("@angsuran_mesin", SqlDataType.varchar, Trim(_txtBatch.Text), ParamDirection.Input, True)
        db.AddParameter("@expired_disc", SqlDataType.varchar, Trim(_txtSerial.Text), ParamDirection.Input, True)
        If _dtpEndDate.Checked Then
            db.AddParameter("@tgl_kilometer", SqlDataType.DateTime, _dtpEndDate.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("@tgl_kilometer", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If _dtpStartDate.Checked Then
            db.AddParameter("@tgl_expired_sertifikat", SqlDataType.DateTime, _dtpStartDate.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("@tgl_expired_sertifikat", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If _dtpDueDate.Checked Then
            db.AddParameter("@tgl_last_km_mesin", SqlDataType.DateTime, _dtpDueDate.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("@tgl_last_km_mesin", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If _dtpExpiry.Checked Then
            db.AddParameter("@tgl_mu_lagi", SqlDataType.DateTime, _dtpExpiry.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("@tgl_mu_lagi", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If _dtpClosed.Checked Then
            db.AddParameter("@tgl_last_service", SqlDataType.DateTime, _dtpClosed.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("@tgl_last_service", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If _dtpModified.Checked Then
            db.AddParameter("@tgl_oil_change", SqlDataType.DateTime, _dtpModified.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("@tgl_oil_change", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If _dtpCreated.Checked Then
            db.AddParameter("@tgl_kir", SqlDataType.DateTime, _dtpCreated.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("@tgl_kir", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        db.AddParameter("@nama_disc", SqlDataType.varchar, Trim(_txtContact.Text), ParamDirection.Input, True)
        db.AddParameter("@kode_disc", SqlDataType.varchar, Trim(_txtOwnerName.Text), ParamDirection.Input, True)
        db.AddParameter("@cab", SqlDataType.varchar, Trim(_txtOwnerCode.Text), ParamDirection.Input, True)

        ' The insert has to finish before the next line reads the new row's key.
        db.ExecuteCommand()

        ' Puts the highest Cnt among rows with this code into _lblRecordId. For example, with rows
        ' 7 and 9 under the code the label becomes "9". LogChange reads this label as @Cnt, so the
        ' order here matters.
        _lblRecordId.Text = CStr(db.byob("SELECT max(Cnt) 'max' FROM Download.strjurnalothernew where [No. BukTran] = '" + SqlText(Trim(_txtCode.Text)) + "'"))

        Dim x As String = _cboType.Text
        ' Only the literal types "KAS BESAR" and "KAS KECIL" write the detail row. Other types
        ' insert the main record alone.
        If x = "KAS BESAR" OrElse x = "KAS KECIL" Then
            LogChange()
        End If

    End Sub

    ''' <summary>
    ''' Writes the numeric detail values for the record in _lblRecordId through the
    ''' strrekappenerimaankas procedure. SaveRecord calls it after an insert, and UpdateRecord calls
    ''' it when no detail exists yet.
    ''' </summary>
    Public Sub LogChange()
        db.SetCommand("Download.strrekappenerimaankas", CommandKind.StoredProcedure)
        ' The timestamp is sent as text formatted with AppSettings.DbDateFormat rather than as a
        ' DateTime value.
        db.AddParameter("@Tanggal", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DbDateFormat + ""), ParamDirection.Input, True)
        ' Val turns the label text into a number, so an empty label gives 0 and "12" gives 12.
        db.AddParameter("@Cnt", SqlDataType.int, Val(_lblRecordId.Text), ParamDirection.Input, True)
        ' The cash column is always written as 0 from this form.
        db.AddParameter("@Kas", SqlDataType.int, 0, ParamDirection.Input, True)
        ' Val reads leading digits and stops at the first character it can't use. A blank box
        ' sends 0, and "3.5x" sends 3.5 (rounded when the parameter is int).
        db.AddParameter("@Cicilan", SqlDataType.int, Val(_txtWidth.Text), ParamDirection.Input, True)
        db.AddParameter("@Mandan_C", SqlDataType.float, Val(_txtLength.Text), ParamDirection.Input, True)
        db.AddParameter("@Pendapatan_R", SqlDataType.float, Val(_txtVolume.Text), ParamDirection.Input, True)
        db.AddParameter("@Pendapatan_K", SqlDataType.float, Val(_txtWeight.Text), ParamDirection.Input, True)
        db.AddParameter("@Makan", SqlDataType.float, Val(_txtQuantity.Text), ParamDirection.Input, True)
        db.AddParameter("@Jabatan_Pk", SqlDataType.int, Val(_txtCost.Text), ParamDirection.Input, True)
        db.AddParameter("@Mandan_K", SqlDataType.float, Val(_txtPrice.Text), ParamDirection.Input, True)
        db.AddParameter("@Mandan_KD", SqlDataType.float, Val(_txtMargin.Text), ParamDirection.Input, True)
        db.AddParameter("@Mandan_P", SqlDataType.float, Val(_txtDepth.Text), ParamDirection.Input, True)
        db.AddParameter("@Mandan_D", SqlDataType.float, Val(_txtHeightRatio.Text), ParamDirection.Input, True)
        db.AddParameter("@Aktiv", SqlDataType.Bit, _chkActive.Checked, ParamDirection.Input, True)
        db.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Updates the current record through the strjurnalothernewFull procedure, using the same
    ''' parameters as SaveRecord plus a trailing record id. It then writes the detail values, either
    ''' as a new detail row or through LogChangeDetail.
    ''' </summary>
    Public Sub UpdateRecord()
        db.SetCommand("Download.strjurnalothernewFull", CommandKind.StoredProcedure)
        db.AddParameter("@tgl_trans", SqlDataType.varchar, Trim(_txtCode.Text), ParamDirection.Input, True)
        db.AddParameter("@jenis", SqlDataType.varchar, _cboType.Text, ParamDirection.Input, True)
        db.AddParameter("@kredit", SqlDataType.varchar, Trim(_txtAmountFrom.Text), ParamDirection.Input, True)
        db.AddParameter("@no_bukti", SqlDataType.varchar, Trim(_txtAmountTo.Text), ParamDirection.Input, True)
        db.AddParameter("@tgl_jatuh_tempo", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("@tgl_kas_masuk", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("@tgl_proses", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("@tgl_input", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("@foto_perjalanan", SqlDataType.varbinary, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("@foto_tujuan", SqlDataType.varbinary, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("@kode_pilot", SqlDataType.int, _cboCategory.SelectedValue, ParamDirection.Input, True)
        db.AddParameter("@jabatan_pilot", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        db.AddParameter("@aktiv", SqlDataType.Bit, _chkActive.Checked, ParamDirection.Input, True)
        db.AddParameter("@nama", SqlDataType.varchar, Trim(_txtRatioC.Text), ParamDirection.Input, True)
        db.AddParameter("@no_sertifikat", SqlDataType.varchar, Trim(_txtRatioB.Text), ParamDirection.Input, True)
        db.AddParameter("@pendapatan", SqlDataType.varchar, Trim(_txtRatioA.Text), ParamDirection.Input, True)
        db.AddParameter("@pendapatan_service", SqlDataType.varchar, Trim(_txtRemark.Text), ParamDirection.Input, True)
        db.AddParameter("@kode_service", SqlDataType.varchar, Trim(_txtAlias.Text), ParamDirection.Input, True)
        db.AddParameter("@kd_sertifikat", SqlDataType.varchar, Trim(_txtExternalId.Text), ParamDirection.Input, True)
        db.AddParameter("@no_rekening", SqlDataType.varchar, Trim(_txtReference.Text), ParamDirection.Input, True)
        If _dtpReceived.Checked Then
            db.AddParameter("@tgl_oj", SqlDataType.DateTime, _dtpReceived.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("@tgl_oj", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If _dtpOpened.Checked Then
            db.AddParameter("@tgl_service", SqlDataType.DateTime, _dtpOpened.Value, ParamDirection.Input, True)
        Else
            db.AddParameter("@tgl_service", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        db.AddParameter("@angsuran_mobil", SqlDataType.varchar, Trim(_txtLot.Text), ParamDirection.Input, True)
        db.AddParameter("@angsuran_mesin", SqlDataType.varchar, Trim(_txtBatch.Text), ParamDirection.Input, True)
        db.AddParameter("@expired_disc", SqlDataType.varchar, Trim(_txtSerial.Text), ParamDirection.Input, True)
        If _dtpEndDate.Checked Then
            db.AddParameter("@tgl_kilometer", SqlDataType.DateTime, _dtpEndDate.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("@tgl_kilometer", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If _dtpStartDate.Checked Then
            db.AddParameter("@tgl_expired_sertifikat", SqlDataType.DateTime, _dtpStartDate.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("@tgl_expired_sertifikat", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If _dtpDueDate.Checked Then
            db.AddParameter("@tgl_last_km_mesin", SqlDataType.DateTime, _dtpDueDate.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("@tgl_last_km_mesin", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If _dtpExpiry.Checked Then
            db.AddParameter("@tgl_mu_lagi", SqlDataType.DateTime, _dtpExpiry.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("@tgl_mu_lagi", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If _dtpClosed.Checked Then
            db.AddParameter("@tgl_last_service", SqlDataType.DateTime, _dtpClosed.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("@tgl_last_service", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If _dtpModified.Checked Then
            db.AddParameter("@tgl_oil_change", SqlDataType.DateTime, _dtpModified.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("@tgl_oil_change", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If _dtpCreated.Checked Then
            db.AddParameter("@tgl_kir", SqlDataType.DateTime, _dtpCreated.Text, ParamDirection.Input, True)
        Else
            db.AddParameter("@tgl_kir", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        db.AddParameter("@nama_disc", SqlDataType.varchar, Trim(_txtContact.Text), ParamDirection.Input, True)
        db.AddParameter("@kode_disc", SqlDataType.varchar, Trim(_txtOwnerName.Text), ParamDirection.Input, True)
        db.AddParameter("@cab", SqlDataType.varchar, Trim(_txtOwnerCode.Text), ParamDirection.Input, True)
        ' This extra trailing int carries the record id from _lblRecordId. A blank label sends 0.
        db.AddParameter("", SqlDataType.int, Val(_lblRecordId.Text), ParamDirection.Input, True)

        db.ExecuteCommand()

        ' If the lookup keyed by the record id returns 0, the detail goes through LogChange and
        ' the method stops. Any other result goes to LogChangeDetail instead.
        sql = "" + CStr(Val(_lblRecordId.Text))
        If db.byob(sql) = 0 Then
            LogChange()
            Exit Sub
        End If
        LogChangeDetail()
    End Sub

    Public Sub LogChangeDetail()
        db.SetCommand("", CommandKind.StoredProcedure)
        db.AddParameter("@Tanggal", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DbDateFormat + ""), ParamDirection.Input, True)
        db.AddParameter("@Cnt", SqlDataType.int, Val(_lblRecordId.Text), ParamDirection.Input, True)
        db.AddParameter("@Kas", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("@Cicilan", SqlDataType.int, Val(_txtWidth.Text), ParamDirection.Input, True)
        db.AddParameter("@Mandan_C", SqlDataType.float, Val(_txtLength.Text), ParamDirection.Input, True)
        db.AddParameter("@Pendapatan_R", SqlDataType.float, Val(_txtVolume.Text), ParamDirection.Input, True)
        db.AddParameter("@Pendapatan_K", SqlDataType.float, Val(_txtWeight.Text), ParamDirection.Input, True)
        db.AddParameter("@Makan", SqlDataType.float, Val(_txtQuantity.Text), ParamDirection.Input, True)
        db.AddParameter("@Jabatan_Pk", SqlDataType.int, Val(_txtCost.Text), ParamDirection.Input, True)
        db.AddParameter("@Mandan_K", SqlDataType.float, Val(_txtPrice.Text), ParamDirection.Input, True)
        db.AddParameter("@Mandan_KD", SqlDataType.float, Val(_txtMargin.Text), ParamDirection.Input, True)
        db.AddParameter("@Mandan_P", SqlDataType.float, Val(_txtDepth.Text), ParamDirection.Input, True)
        db.AddParameter("@Mandan_D", SqlDataType.float, Val(_txtHeightRatio.Text), ParamDirection.Input, True)
        db.AddParameter("@aktiv", SqlDataType.Bit, _chkActive.Checked, ParamDirection.Input, True)
        ' _lblPieces is only set when LoadSelectedRow found a detail row. Otherwise it keeps
        ' whatever it held before, and Val turns that into a number.
        db.AddParameter("@Sisa_Angsuran", SqlDataType.int, Val(_lblPieces.Text), ParamDirection.Input, True)
        db.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Runs two non-query statements in turn, each ending with the current _lblRecordId text as is
    ''' (not passed through Val).
    ''' </summary>
    Public Sub DeleteRecord()
        sql = "" + _lblRecordId.Text
        db.ExecuteNonQuery(sql)
        sql = "" + _lblRecordId.Text
        db.ExecuteNonQuery(sql)
    End Sub

    ''' <summary>
    ''' Sets up browse state. It fills the three combos, selects their first entries, loads the
    ''' grid, configures the columns, and then locks the inputs so only Add, Cancel, Close and the
    ''' grid respond.
    ''' </summary>
    Public Sub LoadScreen()
        FillComboItems(_cboSubcategoryB, "" + AppSettings.bwih + "" + CStr(AppSettings.BranchNo) + "")
        FillComboItems(_cboSubcategoryA, "" + CStr(AppSettings.BranchNo) + "")
        BindComboBox(_cboType, "" + CStr(AppSettings.BranchNo) + "")
        ' Index 0 is the placeholder that FillComboItems added, so both filters start on it.
        _cboSubcategoryA.SelectedIndex = 0
        _cboSubcategoryB.SelectedIndex = 0
        ' ApplyFilter must run before ConfigureGridColumns, because the columns only exist after
        ' the grid has been bound.
        ApplyFilter(AppSettings.DefaultFilter)
        ConfigureGridColumns()
        _btnAdd.Enabled = True
        _btnEdit.Enabled = False
        _btnSave.Enabled = False
        _btnDelete.Enabled = False
        _btnCancel.Enabled = True
        _btnClose.Enabled = True
        _gridRecords.Enabled = True
        ' The filter and detail groups stay disabled until Add or Edit unlocks them.
        _grpFilters.Enabled = False
        _grpDetailsLeft.Enabled = False
        _grpDetailsRight.Enabled = False
        sql = ""
        ' A lookup result of exactly 1 shows both detail groups. Any other value hides them.
        If db.byob(sql) = 1 Then
            _grpDetailsLeft.Visible = True
            _grpDetailsRight.Visible = True
            Exit Sub
        End If
        _grpDetailsLeft.Visible = False
        _grpDetailsRight.Visible = False
    End Sub

    ''' <summary>
    ''' Unlocks the inputs for a new record and disables the grid, so a row click can't overwrite
    ''' what is being typed. mode 1 sends _btnSave_Click down the insert path.
    ''' </summary>
    Public Sub EnterAddMode()
        _grpFilters.Enabled = True
        _grpDetailsLeft.Enabled = True
        _grpDetailsRight.Enabled = True
        _gridRecords.Enabled = False
        _btnAdd.Enabled = False
        _btnEdit.Enabled = False
        _btnSave.Enabled = True
        _btnDelete.Enabled = False
        _btnCancel.Enabled = True
        _btnClose.Enabled = True
        ' These two pickers start unticked, so they send null unless the user ticks them.
        _dtpEndDate.Checked = False
        _dtpStartDate.Checked = False
        _txtCode.Focus()
        mode = 1
    End Sub

    ''' <summary>
    ''' Same unlock as EnterAddMode, but the inputs keep the values LoadSelectedRow put there. mode
    ''' 0 makes Save call UpdateRecord and makes IsDuplicate ignore the record's own id.
    ''' </summary>
    Public Sub EnterEditMode()
        _grpFilters.Enabled = True
        _grpDetailsLeft.Enabled = True
        _grpDetailsRight.Enabled = True
        _gridRecords.Enabled = False
        _btnAdd.Enabled = False
        _btnEdit.Enabled = False
        _btnSave.Enabled = True
        _btnDelete.Enabled = False
        _btnCancel.Enabled = True
        _btnClose.Enabled = True
        mode = 0
        _txtCode.Focus()
    End Sub

    ''' <summary>
    ''' Returns to browse after a save. The grid is reloaded first so the saved row shows, then the
    ''' inputs are locked and cleared and mode is reset.
    ''' </summary>
    Public Sub ExitEditMode()
        ApplyFilter(AppSettings.DefaultFilter)
        _grpFilters.Enabled = False
        _grpDetailsLeft.Enabled = False
        _grpDetailsRight.Enabled = False
        _gridRecords.Enabled = True
        _btnAdd.Enabled = True
        _btnAdd.Focus()
        _btnEdit.Enabled = False
        _btnSave.Enabled = False
        _btnDelete.Enabled = False
        _btnCancel.Enabled = True
        _btnClose.Enabled = True
        _btnAdd.Focus()
        ' ClearInputs runs while mode is still 0 or 1. Clearing _txtCode therefore also empties
        ' _txtNote through _txtCode_TextChanged, which reruns ApplyFilter.
        ClearInputs()
        mode = -1
    End Sub

    ''' <summary>
    ''' Blanks the text boxes, unticks every date picker so the next save sends nulls, and empties
    ''' _lblRecordId so Val reads it as 0. The combos, _chkActive, _lblPieces and _txtNote are left
    ''' as they are.
    ''' </summary>
    Public Sub ClearInputs()
        _txtCode.Clear()
        _txtAmountFrom.Clear()
        _txtAmountTo.Clear()
        _dtpEndDate.Checked = False
        _dtpStartDate.Checked = False
        _lblRecordId.Text = ""
        _txtRatioC.Clear()
        _txtRatioB.Clear()
        _txtRatioA.Clear()
        _txtRemark.Clear()
        _txtAlias.Clear()
        _txtExternalId.Clear()
        _txtReference.Clear()
        _dtpReceived.Checked = False
        _dtpOpened.Checked = False
        _txtLot.Clear()
        _txtBatch.Clear()
        _txtSerial.Clear()
        _dtpEndDate.Checked = False
        _dtpStartDate.Checked = False
        _dtpDueDate.Checked = False
        _dtpExpiry.Checked = False
        _dtpClosed.Checked = False
        _dtpModified.Checked = False
        _dtpCreated.Checked = False
        _txtContact.Clear()
        _txtOwnerName.Clear()
        _txtOwnerCode.Clear()
        _txtWidth.Clear()
        _txtLength.Clear()
        _txtVolume.Clear()
        _txtWeight.Clear()
        _txtQuantity.Clear()
        _txtCost.Clear()
        _txtPrice.Clear()
        _txtMargin.Clear()
        _txtDepth.Clear()
        _txtHeightRatio.Clear()
    End Sub

    ''' <summary>
    ''' Browse reset used after a delete. The grid reload drops the deleted row, and the rest
    ''' matches ExitEditMode.
    ''' </summary>
    Public Sub CancelEditing()
        ApplyFilter(AppSettings.DefaultFilter)
        _grpFilters.Enabled = False
        _grpDetailsLeft.Enabled = False
        _grpDetailsRight.Enabled = False
        _gridRecords.Enabled = True
        _btnAdd.Enabled = True
        _btnAdd.Focus()
        _btnEdit.Enabled = False
        _btnSave.Enabled = False
        _btnDelete.Enabled = False
        _btnCancel.Enabled = True
        _btnClose.Enabled = True
        ClearInputs()
        mode = -1
    End Sub

    ''' <summary>
    ''' Browse reset for the Cancel button. It does not reload the grid, and unlike the other resets
    ''' it also disables Cancel.
    ''' </summary>
    Public Sub CancelNew()
        _grpFilters.Enabled = False
        _grpDetailsLeft.Enabled = False
        _grpDetailsRight.Enabled = False
        _gridRecords.Enabled = True
        _btnAdd.Enabled = True
        _btnAdd.Focus()
        _btnEdit.Enabled = False
        _btnSave.Enabled = False
        _btnDelete.Enabled = False
        _btnCancel.Enabled = False
        _btnClose.Enabled = True
        ' mode is set to -1 before ClearInputs, so clearing _txtCode does not copy into _txtNote,
        ' and the grid is not requeried.
        mode = -1
        ClearInputs()
    End Sub

    ''' <summary>
    ''' Closes straight away when browsing. In add or edit mode it closes only after a Yes answer.
    ''' _btnSave_Click sets mode to -1 before calling this, so it closes without asking.
    ''' </summary>
    Public Sub CloseForm()
        If mode = -1 Then
            Me.Close()
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Copies the focused grid row into the inputs and then loads the detail row for its id.
    ''' FocusedRowHandle &gt;= 0 limits this to data rows, and a selection must exist.
    ''' </summary>
    Public Sub LoadSelectedRow()
        If _gridViewRecords.FocusedRowHandle >= 0 AndAlso _gridViewRecords.SelectedRowsCount > 0 Then
            _lblRecordId.Text = CStr(_gridViewRecords.GetFocusedRowCellValue(""))
            _txtCode.Text = CStr(_gridViewRecords.GetFocusedRowCellValue(""))
            _cboType.Text = CStr(_gridViewRecords.GetFocusedRowCellValue(""))
            _txtAmountFrom.Text = CStr(_gridViewRecords.GetFocusedRowCellValue(""))
            _txtAmountTo.Text = CStr(_gridViewRecords.GetFocusedRowCellValue(""))
            ' UpdateTypeCombo rebinds _cboCategory's list to match the type just loaded. It has to
            ' run before SelectedValue is set on the next line, or that value would be applied to
            ' the old list.
            UpdateTypeCombo()
            _cboCategory.SelectedValue = _gridViewRecords.GetFocusedRowCellValue("")
            _chkActive.Checked = CBool(_gridViewRecords.GetFocusedRowCellValue(""))
            _txtRatioC.Text = CStr(_gridViewRecords.GetFocusedRowCellValue(""))
            _txtRatioB.Text = CStr(_gridViewRecords.GetFocusedRowCellValue(""))
            _txtRatioA.Text = CStr(_gridViewRecords.GetFocusedRowCellValue(""))
            _txtRemark.Text = CStr(_gridViewRecords.GetFocusedRowCellValue(""))
            _txtAlias.Text = CStr(_gridViewRecords.GetFocusedRowCellValue(""))
            _txtExternalId.Text = CStr(_gridViewRecords.GetFocusedRowCellValue(""))
            _txtReference.Text = CStr(_gridViewRecords.GetFocusedRowCellValue(""))
            ' Each date follows the same pattern: a null cell leaves the picker unticked, any
            ' other value ticks it and loads the date.
            If IsDBNull(_gridViewRecords.GetFocusedRowCellValue("")) Then
                _dtpReceived.Checked = False
            Else
                _dtpReceived.Checked = True
                _dtpReceived.Value = CDate(_gridViewRecords.GetFocusedRowCellValue(""))
            End If
            If IsDBNull(_gridViewRecords.GetFocusedRowCellValue("")) Then
                _dtpOpened.Checked = False
            Else
                _dtpOpened.Checked = True
                _dtpOpened.Value = CDate(_gridViewRecords.GetFocusedRowCellValue(""))
            End If
            _txtLot.Text = CStr(_gridViewRecords.GetFocusedRowCellValue(""))
            _txtBatch.Text = CStr(_gridViewRecords.GetFocusedRowCellValue(""))
            _txtSerial.Text = CStr(_gridViewRecords.GetFocusedRowCellValue(""))
            If IsDBNull(_gridViewRecords.GetFocusedRowCellValue("")) Then
                _dtpEndDate.Checked = False
            Else
                _dtpEndDate.Checked = True
                _dtpEndDate.Value = CDate(_gridViewRecords.GetFocusedRowCellValue(""))
            End If
            If IsDBNull(_gridViewRecords.GetFocusedRowCellValue("")) Then
                _dtpStartDate.Checked = False
            Else
                _dtpStartDate.Checked = True
                _dtpStartDate.Value = CDate(_gridViewRecords.GetFocusedRowCellValue(""))
            End If
            If IsDBNull(_gridViewRecords.GetFocusedRowCellValue("")) Then
                _dtpDueDate.Checked = False
            Else
                _dtpDueDate.Checked = True
                _dtpDueDate.Value = CDate(_gridViewRecords.GetFocusedRowCellValue(""))
            End If
            If IsDBNull(_gridViewRecords.GetFocusedRowCellValue("")) Then
                _dtpExpiry.Checked = False
            Else
                _dtpExpiry.Checked = True
                _dtpExpiry.Value = CDate(_gridViewRecords.GetFocusedRowCellValue(""))
            End If
            If IsDBNull(_gridViewRecords.GetFocusedRowCellValue("")) Then
                _dtpClosed.Checked = False
            Else
                _dtpClosed.Checked = True
                _dtpClosed.Value = CDate(_gridViewRecords.GetFocusedRowCellValue(""))
            End If
            If IsDBNull(_gridViewRecords.GetFocusedRowCellValue("")) Then
                _dtpModified.Checked = False
            Else
                _dtpModified.Checked = True
                _dtpModified.Value = CDate(_gridViewRecords.GetFocusedRowCellValue(""))
            End If
            If IsDBNull(_gridViewRecords.GetFocusedRowCellValue("")) Then
                _dtpCreated.Checked = False
            Else
                _dtpCreated.Checked = True
                _dtpCreated.Value = CDate(_gridViewRecords.GetFocusedRowCellValue(""))
            End If
            _txtContact.Text = CStr(_gridViewRecords.GetFocusedRowCellValue(""))
            _txtOwnerName.Text = CStr(_gridViewRecords.GetFocusedRowCellValue(""))
            _txtOwnerCode.Text = CStr(_gridViewRecords.GetFocusedRowCellValue(""))
            ' Looks up the detail values for the record id read above. Only when a row comes back
            ' are the numeric boxes overwritten; otherwise they keep their previous contents.
            Dim dtFokus As System.Data.DataSet = New System.Data.DataSet
            sql = "" + CStr(Val(_lblRecordId.Text))
            db.FillDataSet(sql, dtFokus)
            If dtFokus.Tables(0).Rows.Count > 0 Then
                _lblPieces.Text = CStr(dtFokus.Tables(0).Rows(0)("Tahoma"))
                _txtLength.Text = CStr(dtFokus.Tables(0).Rows(0)(""))
                _txtWidth.Text = CStr(dtFokus.Tables(0).Rows(0)(""))
                _txtQuantity.Text = CStr(dtFokus.Tables(0).Rows(0)(""))
                _txtVolume.Text = CStr(dtFokus.Tables(0).Rows(0)(""))
                _txtWeight.Text = CStr(dtFokus.Tables(0).Rows(0)(""))
                _txtPrice.Text = CStr(dtFokus.Tables(0).Rows(0)("Angsuran"))
                _txtCost.Text = CStr(dtFokus.Tables(0).Rows(0)(""))
                _txtHeightRatio.Text = CStr(dtFokus.Tables(0).Rows(0)(""))
                _txtMargin.Text = CStr(dtFokus.Tables(0).Rows(0)(""))
                _txtDepth.Text = CStr(dtFokus.Tables(0).Rows(0)(""))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reports whether the typed code is already in use for this branch. The check is skipped when
    ''' AppSettings.DuplicateCodeCheck is "NEMBAK".
    ''' </summary>
    Public Function IsDuplicate() As Boolean
        If AppSettings.DuplicateCodeCheck = "NEMBAK" Then
            Return False
        End If

        ' In add mode, any row with the same code and branch counts as a duplicate, because the
        ' returned code then equals the trimmed input.
        If mode = 1 Then
            resultText = CStr(db.byob("select [kode pelanggan] from Download.strrekappelanggan where [kode pelanggan] = '" + SqlText(Trim(_txtCode.Text)) + "' and kode_admin = '" + CStr(AppSettings.BranchNo) + "'"))
            If Trim(_txtCode.Text) = resultText Then
                Return True
            Else
                Return False
            End If
        Else
            ' Any mode other than 1 leaves out the current record's Cnt. For example, editing Cnt
            ' 5 without changing its code A-1 finds no other A-1 and returns False.
            resultText = CStr(db.byob("select [kode pelanggan] from Download.strrekappelanggan where  [Cnt] <> '" + CStr(Val(_lblRecordId.Text)) + "' and [kode pelanggan] = '" + SqlText(Trim(_txtCode.Text)) + "' and kode_admin = '" + CStr(AppSettings.BranchNo) + "'"))
            If Trim(_txtCode.Text) = resultText Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' On load, the form opens in add mode when AppSettings.StartInAddMode is set, and otherwise in
    ''' browse mode. The saved grid layout under the "Filters" key is applied after the grid has
    ''' columns.
    ''' </summary>
    Private Sub RecordEditForm3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If AppSettings.StartInAddMode = True Then
            LoadScreen()
            EnterAddMode()
        Else
            LoadScreen()
        End If
        AppSettings.LoadGridLayout(_gridViewRecords, "Filters")
    End Sub

    ''' <summary>
    ''' Two gates apply in turn. A role index other than 0 without "WagePayment" access is refused,
    ''' and then CanAdd must allow it. The import loop also calls this handler, so both gates apply
    ''' to every imported row.
    ''' </summary>
    Private Sub _btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _btnAdd.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("WagePayment") Then
            MsgBox("Anda Tidak Berhak Menambah" + vbCrLf + "Data Transaksi Kas Masuk", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanAdd("WagePayment") Then
            MsgBox("Izin Tambah Data Belum Dibuka " + vbCrLf + "Oleh Supervisor anda !", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterAddMode()
    End Sub

    ''' <summary>
    ''' Same two gates as Add, with CanEdit as the second check.
    ''' </summary>
    Private Sub _btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _btnEdit.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("WagePayment") Then
            MsgBox("Anda Tidak Berhak Ubah" + vbCrLf + "Data Transaksi Kas Masuk", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("WagePayment") Then
            MsgBox("Izin Ubah Data Belum Dibuka " + vbCrLf + "Oleh Supervisor anda !", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterEditMode()
    End Sub

    ''' <summary>
    ''' Validation runs in this order: code filled, code not a duplicate, type chosen, category
    ''' chosen. Each failure focuses the control and leaves mode unchanged, so the user stays in add
    ''' or edit mode.
    ''' </summary>
    Private Sub _btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _btnSave.Click
        If Trim(_txtCode.Text) = "" Then
            MsgBox("Nomor Forensik Masih Kosong", MsgBoxStyle.Information)
            _txtCode.Focus()
            Exit Sub
        End If

        If IsDuplicate() Then
            MsgBox("Nomor Forensik Tersebut Sudah Digunakan 6/[Transaksi Kas Masuk]", MsgBoxStyle.Critical)
            _txtCode.Focus()
            Exit Sub
        End If

        If _cboType.SelectedIndex = -1 Or Trim(_cboType.Text) = "" Then
            MsgBox("Nomor Pelanggan Masih Kosong", MsgBoxStyle.Information)
            _cboType.Focus()
            Exit Sub
        End If

        If _cboCategory.SelectedIndex = -1 Or Trim(_cboCategory.Text) = "" Then
            MsgBox("Kode Transaksi Masih Kosong", MsgBoxStyle.Information)
            _cboCategory.Focus()
            Exit Sub
        End If

        ' mode 1 inserts. Any other mode goes to UpdateRecord.
        If mode = 1 Then

            SaveRecord()

            ' When another form opened this one in add mode, the saved code and a lookup result
            ' are handed back to that form, and this form closes instead of returning to browse.
            If AppSettings.StartInAddMode Then
                ' The caller text picks which form receives the values. An unmatched caller
                ' receives nothing, but the form still closes.
                Select Case AppSettings.AddCaller
                    Case "Jurnal Tambah Data Kas Masuk"
                        sql = "strRekapKasMasukNoARQu '" + SqlText(_txtCode.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.citp.bbyw.Text = CStr(db.byob(sql))
                        My.Forms.citp.bbws.Text = _txtCode.Text

                    Case "Jurnal Tambah Data Pelunasan Cicilan"
                        sql = "strRekapKasMasukNoARQu '" + SqlText(_txtCode.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.citq.bclp.Text = CStr(db.byob(sql))
                        My.Forms.citq.bcjx.Text = _txtCode.Text
                End Select
                ' Clearing the flag means the next open starts in browse mode. Setting mode to -1
                ' lets CloseForm close without asking.
                AppSettings.StartInAddMode = False
                mode = -1
                CloseForm()
                Exit Sub
            End If

        Else

            UpdateRecord()

        End If
        ' Reached after an update, or after an insert when no caller is waiting.
        ExitEditMode()
    End Sub

    ''' <summary>
    ''' Deletes the selected record after the permission gates pass and five lookups keyed by its id
    ''' all return 0. The user must also confirm.
    ''' </summary>
    Private Sub _btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _btnDelete.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("WagePayment") Then
            MsgBox("Anda Tidak Berhak Menghapus" + vbCrLf + "Data Transaksi Kas Masuk", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The delete permission is checked under "JurnalKasMasuk", while the role gate above uses
        ' "WagePayment".
        If Not AppSettings.CanDelete("JurnalKasMasuk") Then
            MsgBox("Izin Hapus Data Belum Dibuka " + vbCrLf + "Oleh Supervisor anda !", MsgBoxStyle.Information)
            Exit Sub
        End If

        sql = "" + CStr(Val(_lblRecordId.Text))
        ' A lookup result above 0 means the id is in use somewhere, so the delete stops with the
        ' numbered message. The later checks follow the same rule.
        If db.byob(sql) > 0 Then
            MsgBox("Nomor Forensik Ini Sudah Digunakan 1/[Jurnal Kas Masuk]", MsgBoxStyle.Information)
            Exit Sub
        End If

        sql = "" + CStr(Val(_lblRecordId.Text))
        If db.byob(sql) > 0 Then
            MsgBox("Nomor Forensik Ini  sudah digunakan 2/[Jurnal Pembayaran]", MsgBoxStyle.Information)
            Exit Sub
        End If

        sql = "" + CStr(Val(_lblRecordId.Text))
        If db.byob(sql) > 0 Then
            MsgBox("Nomor Forensik Ini  sudah digunakan 3/[Melacak Transaksi]", MsgBoxStyle.Information)
            Exit Sub
        End If

        sql = "" + CStr(Val(_lblRecordId.Text))
        If db.byob(sql) > 0 Then
            MsgBox("Nomor Forensik Ini  sudah digunakan 3/[Melacak Transaksi]", MsgBoxStyle.Information)
            Exit Sub
        End If

        sql = "" + CStr(Val(_lblRecordId.Text))
        If db.byob(sql) > 0 Then
            MsgBox("Nomor Forensik Ini  sudah digunakan 5/[Zaldenor]", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' DeleteRecord runs only on Yes, and CancelEditing then reloads the grid and clears the
        ' inputs.
        If MsgBox("Anda yakin akan Menhapus Data ??", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DeleteRecord()
            CancelEditing()
        End If
    End Sub

    Private Sub _btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _btnCancel.Click
        CancelNew()
    End Sub

    Private Sub _btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _btnClose.Click
        CloseForm()
    End Sub

    ''' <summary>
    ''' ApplyFilter builds its query from the current control values.
    ''' </summary>
    Private Sub _btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _btnRefresh.Click
        ApplyFilter("")
    End Sub

    ''' <summary>
    ''' Every change to this box, including a copy from _txtCode_TextChanged, reruns the grid query.
    ''' </summary>
    Private Sub _txtNote_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _txtNote.TextChanged
        ApplyFilter(AppSettings.DefaultFilter)
    End Sub

    ''' <summary>
    ''' A click on a selected row loads it and switches the buttons to the selected-row state: Edit
    ''' and Delete on, Add and Save off. The grid is disabled during add or edit, so this only
    ''' happens while browsing.
    ''' </summary>
    Private Sub _gridViewRecords_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _gridViewRecords.Click
        If _gridViewRecords.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            _btnCancel.Enabled = True
            _btnEdit.Enabled = True
            _btnDelete.Enabled = True
            _btnSave.Enabled = False
            _btnAdd.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same as the click handler, so moving through rows with the keyboard also loads each row.
    ''' </summary>
    Private Sub _gridViewRecords_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _gridViewRecords.KeyUp
        If _gridViewRecords.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            _btnCancel.Enabled = True
            _btnEdit.Enabled = True
            _btnDelete.Enabled = True
            _btnSave.Enabled = False
            _btnAdd.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The row is loaded before the permission checks, so the inputs show it even when editing is
    ''' then refused.
    ''' </summary>
    Private Sub _gridViewRecords_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _gridViewRecords.DoubleClick
        If _gridViewRecords.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("WagePayment") Then
                MsgBox("Anda Tidak Berhak Lihat" + Chr(13) + _
                  "Data Transaksi Jurnal Kas Masuk", MsgBoxStyle.Information)
                Exit Sub
            End If
            If Not AppSettings.CanEdit("WagePayment") Then
                MsgBox("Izin Lihat Data Belum Dibuka " + vbCrLf + "Oleh Supervisor anda !", MsgBoxStyle.Information)
                Exit Sub
            End If
            EnterEditMode()
        End If
    End Sub

    Private Sub TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _txtAmountFrom.Enter, _txtAmountTo.Enter, _txtNote.Enter, _txtCode.Enter, _
        _txtAlias.Enter, _txtRemark.Enter, _txtRatioA.Enter, _txtRatioB.Enter, _txtRatioC.Enter, _txtQuantity.Enter, _txtWeight.Enter, _txtVolume.Enter, _
        _txtLength.Enter, _txtWidth.Enter, _txtHeightRatio.Enter, _txtDepth.Enter, _txtMargin.Enter, _txtPrice.Enter, _txtCost.Enter
        ' sender is an Object, so BackColor is resolved at run time (late binding). Every control
        ' listed here has that property.
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _txtAmountFrom.Leave, _txtAmountTo.Leave, _txtNote.Leave, _txtCode.Leave, _
        _txtAlias.Leave, _txtRemark.Leave, _txtRatioA.Leave, _txtRatioB.Leave, _txtRatioC.Leave, _txtQuantity.Leave, _txtWeight.Leave, _txtVolume.Leave, _
        _txtLength.Leave, _txtWidth.Leave, _txtHeightRatio.Leave, _txtDepth.Leave, _txtMargin.Leave, _txtPrice.Leave, _txtCost.Leave
        sender.BackColor = Color.White
    End Sub

    Private Sub Input_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles _txtAmountFrom.KeyPress, _txtAmountTo.KeyPress, _txtNote.KeyPress, _
        _dtpStartDate.KeyPress, _dtpEndDate.KeyPress, _chkActive.KeyPress, _txtCode.KeyPress, _txtAlias.KeyPress, _txtRemark.KeyPress, _
        _txtRatioA.KeyPress, _txtRatioB.KeyPress, _txtRatioC.KeyPress, _chkIncludeClosed.KeyPress
        ' Enter (character 13) moves focus to the next control, as Tab would.
        If (e.KeyChar) = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub ComboBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _cboCategory.KeyPress, _cboType.KeyPress
        ' Enter only moves on when an item is selected and the text is not blank, so an empty type
        ' or category can't be skipped with Enter.
        If (e.KeyChar) = Chr(13) AndAlso Not (sender.SelectedIndex = -1 Or Trim(sender.Text) = "") Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub ComboBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _cboCategory.Enter, _cboSubcategoryA.Enter, _cboSubcategoryB.Enter, _cboType.Enter
        ' Entering a combo with items but no selection picks the first item (the placeholder in
        ' the filter combos) and opens the drop-down.
        If sender.Items.Count > 0 And sender.SelectedIndex = -1 Then
            sender.SelectedIndex = 0
        End If
        sender.DroppedDown = True
    End Sub

    Private Sub _cboCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _cboCategory.KeyDown
        ' F5 reloads _cboSubcategoryB's items while the user is in the category combo.
        If e.KeyCode = Keys.F5 Then
            FillComboItems(_cboSubcategoryB, "" + AppSettings.bwih + "" + CStr(AppSettings.BranchNo) + "' order by [Jenis Transaksi] asc")
        End If
    End Sub

    Private Sub Type_Validating(ByVal sender As Object,
             ByVal e As System.ComponentModel.CancelEventArgs) Handles _txtCode.Validating, _cboType.Validating
        ' Whenever the code or the type is validated, the category list and the visibility of the
        ' detail groups follow the type.
        UpdateTypeCombo()
    End Sub

    ''' <summary>
    ''' Rebinds _cboCategory and shows or hides the detail groups according to the type text.
    ''' "B.Bantu" and "Perawatan" hide both groups, "Cicilan" shows only the left one, and a blank
    ''' type shows both using a different query. Any other text leaves the combo and the groups as
    ''' they were.
    ''' </summary>
    Public Sub UpdateTypeCombo()
        Select Case _cboType.Text
            Case "B.Bantu"
                BindComboBox(_cboCategory, "SELECT distinct [Kode Transaksi], [Jenis Transaksi] from Download.strjurnalothernew where angsuran = '" + CStr(AppSettings.BranchNo) + "' order by [Jenis Transaksi] asc")
                _grpDetailsRight.Visible = False
                _grpDetailsLeft.Visible = False
            Case "Perawatan"
                BindComboBox(_cboCategory, "SELECT distinct [Kode Transaksi], [Jenis Transaksi] from Download.strjurnalothernew where angsuran = '" + CStr(AppSettings.BranchNo) + "' order by [Jenis Transaksi] asc")
                _grpDetailsRight.Visible = False
                _grpDetailsLeft.Visible = False
            Case "Cicilan"
                BindComboBox(_cboCategory, "SELECT distinct [Kode Transaksi], [Jenis Transaksi] from Download.strjurnalothernew where angsuran = '" + CStr(AppSettings.BranchNo) + "' order by [Jenis Transaksi] asc")
                _grpDetailsLeft.Visible = True
                _grpDetailsRight.Visible = False
            Case ""
                BindComboBox(_cboCategory, "" + CStr(AppSettings.BranchNo) + "")
                _grpDetailsLeft.Visible = True
                _grpDetailsRight.Visible = True
        End Select
    End Sub

    Private Sub _btnReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _btnReport.Click
        ' A blank or zero record id is refused, so the report needs a selected or saved record.
        If Val(_lblRecordId.Text) = 0 Then
            MessageBox.Show("", "")
            Exit Sub
        End If
        AppSettings.bvyr = ""
        ' Opens the cisb form as an MDI child of SessionInfo and focuses its ardq control.
        My.Forms.cisb.MdiParent = My.Forms.SessionInfo
        My.Forms.cisb.Show()
        My.Forms.cisb.ardq.Focus()
    End Sub

    ''' <summary>
    ''' Decimal entry for the listed boxes. Enter on a blank box writes "0" and moves on, Backspace
    ''' always passes, one dot is accepted per box, and any other key is blanked to Chr(0) unless
    ''' AppSettings.IsNumericKey accepts it.
    ''' </summary>
    Private Sub Numeric_KeyPress(ByVal sender As Object,
         ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        _txtQuantity.KeyPress, _txtWeight.KeyPress, _txtVolume.KeyPress, _txtLength.KeyPress, _
        _txtHeightRatio.KeyPress, _txtDepth.KeyPress, _txtMargin.KeyPress, _txtPrice.KeyPress
        If e.KeyChar = Chr(13) Then
            If Trim(sender.Text) = "" Then
                sender.Text = "0"
            End If
            SendKeys.Send("{TAB}")
        End If
        If e.KeyChar = ChrW(Keys.Back) Then
            Return
        End If
        ' Clearing the flag whenever the box has no dot lets a new dot be typed after the earlier
        ' one was deleted.
        If Not sender.Text.Contains(".") Then
            dotEntered = False
        End If
        ' The first dot is accepted and sets the flag. In "12" typing "." gives "12.", and a
        ' second dot is then left to IsNumericKey.
        If e.KeyChar = "." And dotEntered = False Then
            dotEntered = True
            Return
        End If
        ' Setting KeyChar to Chr(0) stops the key from reaching the box.
        If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = Chr(0)
        End If
        If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Width has no separate dot allowance as in Numeric_KeyPress, so a dot passes only if
    ''' IsNumericKey accepts it. Enter acts only when Val of the text is non-zero.
    ''' </summary>
    Private Sub _txtWidth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtWidth.KeyPress
        If e.KeyChar = Chr(13) And Val(_txtWidth.Text) Then
            SendKeys.Send("")
        End If
        If e.KeyChar <> ChrW(Keys.Back) AndAlso Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on only when cost is non-zero, so a blank or 0 cost keeps focus. Cost is sent as
    ''' an int parameter in LogChange.
    ''' </summary>
    Private Sub _txtCost_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _txtCost.KeyPress
        If e.KeyChar = Chr(13) And Val(_txtCost.Text) Then
            SendKeys.Send("{TAB}")
        End If
        If e.KeyChar <> ChrW(Keys.Back) AndAlso Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Volume is length divided by width, to two decimals; 7 and 2 give "3.50". Val returns Double,
    ''' so a zero width gives a Double result rather than an exception.
    ''' </summary>
    Private Sub Ratio_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _txtLength.Validating, _txtWidth.Validating
        _txtVolume.Text = Format(Val(_txtLength.Text) / Val(_txtWidth.Text), "0.00")
    End Sub

    ''' <summary>
    ''' Margin is price divided by cost, to two decimals; 150 and 100 give "1.50".
    ''' </summary>
    Private Sub Margin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _txtPrice.Validating, _txtCost.Validating
        _txtMargin.Text = Format(Val(_txtPrice.Text) / Val(_txtCost.Text), "0.00")
    End Sub

    Private Sub _gridViewRecords_KeyDown(ByVal sender As Object,
             ByVal e As System.Windows.Forms.KeyEventArgs) Handles _gridViewRecords.KeyDown
        ' F1 shows the value of a cell in the focused row in a message box.
        If e.KeyCode = Keys.F1 Then
            MsgBox(_gridViewRecords.GetFocusedRowCellValue(""), MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub _menuItemCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _menuItemCopy.Click
        ' Uses the same "Filters" key as the layout loaded in RecordEditForm3_Load.
        AppSettings.ShowGridMenu(_gridViewRecords, "Filters", Me)
    End Sub

    ''' <summary>
    ''' The dialog's FileOk event starts the import in _exportDialog_FileOk.
    ''' </summary>
    Private Sub _menuItemExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _menuItemExport.Click
        _exportDialog.Filter = ""
        _exportDialog.FileName = ""
        _exportDialog.ShowDialog()
    End Sub

    ''' <summary>
    ''' Imports the chosen file in two passes. First every row is checked against a reference list,
    ''' and the whole import stops at the first row with no match. Then each row goes through the
    ''' Add button, the inputs and the Save button, exactly as a user would enter it.
    ''' </summary>
    Private Sub _exportDialog_FileOk(ByVal sender As Object,
             ByVal e As System.ComponentModel.CancelEventArgs) Handles _exportDialog.FileOk
        importing = True
        Dim dsFile As System.Data.DataSet = New System.Data.DataSet
        dsFile.Clear()
        db.FillFromConnection("", dsFile, "" + _exportDialog.FileName + "")
        Dim found As Boolean = False
        Dim dsKat As System.Data.DataSet = New System.Data.DataSet
        sql = "" + CStr(AppSettings.BranchNo) + ""
        db.FillDataSet(sql, dsKat)
        Dim imported As Integer
        ' Nested scan: each file row is compared with every reference row until a match is found.
        For i = 0 To dsFile.Tables(0).Rows.Count - 1
            found = False
            For j = 0 To dsKat.Tables(0).Rows.Count - 1
                If dsKat.Tables(0).Rows(j)("") = dsFile.Tables(0).Rows(i)("") Then
                    found = True
                    Exit For
                End If
            Next
            ' Stopping here, before the second loop, means nothing is saved when any row fails the
            ' check.
            If Not found Then
                MsgBox("" & dsFile.Tables(0).Rows(i)("") & "", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        imported = 0
        For i = 0 To dsFile.Tables(0).Rows.Count - 1
            ' Resetting the id to 0 keeps the previous row's id from carrying into the next
            ' record.
            _lblRecordId.Text = CStr(0)
            ' Calling the Add handler applies the permission gates and sets mode to 1 for this
            ' row.
            _btnAdd_Click(sender, e)
            _txtCode.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("Jenis Transaksi")), "", dsFile.Tables(0).Rows(i)("")))
            _cboType.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            ' UpdateTypeCombo runs before the category is set, so the category list matches the
            ' type just read from the file.
            UpdateTypeCombo()
            _cboCategory.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            ' SelectedValue is looked up from the category text, because _btnSave_Click rejects a
            ' save with no category selected.
            _cboCategory.SelectedValue = db.byob("" + SqlText(Trim(_cboCategory.Text)) + "")
            _txtRatioC.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _txtRatioB.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _txtRatioA.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _txtRemark.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _txtAlias.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _txtExternalId.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _txtReference.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _dtpReceived.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _dtpOpened.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _txtLot.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _txtBatch.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _txtSerial.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _dtpEndDate.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _dtpStartDate.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _dtpDueDate.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _dtpExpiry.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _dtpClosed.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _dtpModified.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _dtpCreated.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _txtContact.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _txtOwnerName.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _txtOwnerCode.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _txtAmountFrom.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("")), "", dsFile.Tables(0).Rows(i)("")))
            _txtAmountTo.Text = CStr(IIf(IsDBNull(dsFile.Tables(0).Rows(i)("No BTG - C2")), "", dsFile.Tables(0).Rows(i)("No BTG - C2")))
            ' The Save handler validates and inserts the row. If validation fails it shows its
            ' message and returns, and the loop carries on.
            _btnSave_Click(sender, e)
            ' The count grows for every row handed to _btnSave_Click, whether or not that row was
            ' saved.
            imported = imported + 1
        Next
        importing = False
        MsgBox("" + CStr(imported), MsgBoxStyle.Information)
        ' The final requery shows the imported rows.
        ApplyFilter(AppSettings.DefaultFilter)
    End Sub

    Private Sub _txtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _txtCode.TextChanged
        ' While adding or editing, the typed code is copied into _txtNote. That copy triggers
        ' _txtNote_TextChanged and so reruns ApplyFilter.
        If mode <> -1 Then
            _txtNote.Text = _txtCode.Text
        End If
    End Sub

    Private Sub _menuItemDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _menuItemDetails.Click
        Dim dlg As SaveFileDialog = New SaveFileDialog
        If dlg.ShowDialog() = DialogResult.OK Then
            ' "users.xls" is appended to the chosen name, so choosing "report" writes
            ' "reportusers.xls".
            _gridViewRecords.ExportToXls(dlg.FileName + "users.xls")
        End If
    End Sub
End Class

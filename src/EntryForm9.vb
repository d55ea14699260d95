''' <summary>
''' Keeps route records in the sapptr table: it lists them in a DevExpress grid, loads the focused
''' row into the input controls, and writes them back through stored procedures and direct SQL. The
''' field GateridChange holds the form's mode: 1 after EnterAddMode, 0 after EnterEditMode and -1
''' when idle. The save handler, the uniqueness checks, ApplyStatusChange, ExitForm and the
''' route-code mirror all branch on that mode. A signed gate quantity with an IN or OUT type goes to
''' a separate table picked by the current role; ApplyStatusChange writes it after a save, and
''' LoadSelectedRow reads it back. An Excel import reads Sheet1 and inserts or updates routes
''' depending on each row's first cell.
''' </summary>
Public Class EntryForm9
    ''' <summary>
    ''' da backs the grid and ds backs the port combo, and each is cleared before it is refilled.
    ''' SQL is one shared buffer that nearly every method overwrites before it runs a query.
    ''' GateridChange is the mode flag described above (-1 idle, 0 edit, 1 add). existingCode and
    ''' existingName hold the last value read by the uniqueness checks.
    ''' </summary>
    Dim da As New DataSet, ds As New DataSet, cn As New DataAccess3, SQL As String, GateridChange As Integer = -1, existingCode As String, existingName As String, namaplant As String, koneksi As Boolean = False, loginuser As String = ""

    ''' <summary>
    ''' Column lookups go by the aliases in LoadGrid's select, such as 'No.T. PTR' or
    ''' 'Perkiraan(Y/N)', so this must run after LoadGrid has bound the data, and any alias renamed
    ''' there must be renamed here too.
    ''' </summary>
    Sub ConfigureGridColumns()
        DataGridView.Columns("No.").Visible = False
        DataGridView.Columns("no_urut").Visible = False
        DataGridView.Columns("No.T. PTR").Caption = "No.T PTR"
        DataGridView.Columns("No.Article").Caption = "No. Article"
        DataGridView.Columns("kode_pelabuhan").Visible = False
        DataGridView.Columns("nama_pelabuhan").Caption = "Nama Pelabuhan"
        DataGridView.Columns("Jarak").Caption = "Jarak PRT"
        DataGridView.Columns("Jenis Truk").Visible = False
        DataGridView.Columns("lokasitbm").Visible = False
        DataGridView.Columns("profile_center").Visible = False
        DataGridView.Columns("tgl_awal").Visible = False
        DataGridView.Columns("tgl_akhir").Visible = False
        DataGridView.Columns("ptp_pbh").Visible = False
        DataGridView.Columns("cost_scope").Visible = False
        DataGridView.Columns("cost_element").Visible = False
        DataGridView.Columns("currency").Visible = False
        DataGridView.Columns("jam").Visible = False
        DataGridView.Columns("departemen").Visible = False
        DataGridView.Columns("bisnis_unit").Visible = False
        DataGridView.Columns("cost_element_category").Visible = False
        DataGridView.Columns("description").Visible = False
        DataGridView.Columns("keterangan").Visible = False
        DataGridView.Columns("luas_tbm").Visible = False
        DataGridView.Columns("kodecustomer").Visible = False
        DataGridView.Columns("jenis_rute").Visible = False
        DataGridView.Columns("Port Loading").Visible = False
        DataGridView.Columns("balance").Visible = False
        DataGridView.Columns("fl").Visible = False
        DataGridView.Columns("CBy").Visible = False
        DataGridView.Columns("Perkiraan(Y/N)").Visible = False
    End Sub

    ''' <summary>
    ''' cari filters the customer column with LIKE as it is passed, while the route-code filter
    ''' comes from txt_cari with single quotes doubled. For example, cari "" with txt_cari "AB"
    ''' gives "a.customer like '%%' and a.koderute like '%AB%'", which lists every customer whose
    ''' route code contains AB.
    ''' </summary>
    Sub LoadGrid(ByVal cari As String)
        ' klausa collects the extra "and ..." conditions that follow "where 1 = 1", so each filter
        ' can be appended without checking whether a where clause already exists.
        Dim klausa As String = ""
        ' When bwie is "USER", only rows whose CBy equals BranchNo are listed.
        If AppSettings.bwie = "USER" Then klausa &= " and a.CBy = " & AppSettings.BranchNo
        klausa &= " and a.koderute like '%" & Trim(txt_cari.Text).Replace("'", "''") & "%'"
        ' Clearing first stops a reload from stacking the new rows on top of the old ones.
        da.Clear()
        ' The quoted aliases are the names that ConfigureGridColumns, LoadSelectedRow and the F1
        ' handler use to find columns. The left join keeps a route whose port code has no match in
        ' mst_pelabuhan, and that route shows an empty port name.
        SQL = "select a.id as 'No.', a.no_urut, a.koderute as 'No.T. PTR', a.customer as 'Customer', a.kode_pelabuhan, b.nama_pelabuhan,
               a.plant as 'No. Plant', a.port_loc as 'Port Location', a.kode_gate as 'No. PTR', a.jenis_truk as 'Jenis Truk',
               a.namaplant as 'Plant', a.namapt_sap as 'Nama PT', a.lokasitbm, a.vendor_no as 'Vendor Number', a.no_article as 'No.Article',
               a.profile_center, a.tgl_awal, a.tgl_akhir, a.ptp_pbh, a.jarak_prt as 'Jarak', a.cost_scope, a.cost_element, a.currency,
               a.jam, a.departemen, a.bisnis_unit, a.cost_element_category, a.description, a.keterangan, a.luas_tbm, a.kodecustomer,
               a.jenis_rute, a.port_loading as 'Port Loading', a.perkiraan as 'Perkiraan(Y/N)', a.ownership as 'Ownership',
               a.balance, a.fl, a.CBy from sapptr a
               left join mst_pelabuhan b on b.kode_pelabuhan = a.kode_pelabuhan
               where 1 = 1 and a.customer like '%" & cari & "%'" & klausa & " order by a.koderute asc"
        cn.FillDataSet(SQL, da)
        DataGrid.DataSource = da.Tables(0).DefaultView
        ' With ColumnAutoWidth off, BestFitColumns sizes each column to its content instead of
        ' squeezing every column into the grid's width.
        DataGridView.OptionsView.ColumnAutoWidth = False
        DataGridView.BestFitColumns() 'mebuat menjadi fit'
        ' The footer summary counts the rows under No.Article. The display format holds no {0}
        ' placeholder, so the footer shows a blank rather than the number.
        DataGridView.Columns("No.Article").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        DataGridView.Columns("No.Article").SummaryItem.DisplayFormat = " "
    End Sub

    Sub LoadOwnerList()
        ds.Clear()
        SQL = "select kode_pelabuhan, nama_pelabuhan from mst_pelabuhan"
        cn.FillDataSet(SQL, ds)
        cb_caritarif.DataSource = ds.Tables(0).DefaultView
        cb_caritarif.DisplayMember = "nama_pelabuhan"
        cb_caritarif.ValueMember = "kode_pelabuhan"
    End Sub

    ''' <summary>
    ''' Appends plain items instead of binding: a blank first entry, then column 1 (the second
    ''' column) of every row. The query must return at least two columns. Calling it twice on the
    ''' same box adds the list twice, unlike FillComboFromQuery, which replaces the list.
    ''' </summary>
    Sub FillComboBox(ByVal box As ComboBox, ByVal SQL As String)
        Dim datax As New DataSet
        datax.Clear()
        ' The parameter named SQL hides the field, so Me.SQL is needed to reach the shared buffer.
        Me.SQL = SQL
        cn.FillDataSet(Me.SQL, datax)
        box.Items.Add("")
        For i As Integer = 0 To datax.Tables(0).Rows.Count - 1
            box.Items.Add(datax.Tables(0).Rows(i).Item(1))
        Next
        datax.Dispose()
    End Sub

    Sub SaveRecord()
        ' Inserts a new route. Fields with no input on this form go as empty strings, null dates,
        ' balance 0 and fl False. jenis_rute is always "T. Rute", and CBy is BranchNo.
        cn.SetCommand("sp_Save_PTR", CommandKind.StoredProcedure)
        cn.AddParameter("@no_urut", SqlDataType.int, 0, ParamDirection.Input, True)
        cn.AddParameter("@koderute", SqlDataType.varchar, Trim(txt_koderute.Text), ParamDirection.Input, True)
        cn.AddParameter("@customer", SqlDataType.varchar, Trim(txt_namalokasi.Text), ParamDirection.Input, True)
        ' SelectedValue is the port code from the ValueMember set in LoadOwnerList. The save
        ' handler has already refused a save with no port chosen.
        cn.AddParameter("@kode_pelabuhan", SqlDataType.int, cb_caritarif.SelectedValue, ParamDirection.Input, True)
        cn.AddParameter("@plant", SqlDataType.varchar, Trim(txt_kodeplant.Text), ParamDirection.Input, True)
        cn.AddParameter("@port_loc", SqlDataType.varchar, Trim(txt_lokasipelabuhan.Text), ParamDirection.Input, True)
        cn.AddParameter("@kode_gate", SqlDataType.varchar, Trim(cb_gate.Text), ParamDirection.Input, True)
        cn.AddParameter("@jenis_truk", SqlDataType.varchar, Trim(txt_cariptr.Text), ParamDirection.Input, True)
        cn.AddParameter("@namaplant", SqlDataType.varchar, Trim(cb_plant.Text), ParamDirection.Input, True)
        cn.AddParameter("@namapt_sap", SqlDataType.varchar, Trim(cb_namapt.Text), ParamDirection.Input, True)
        cn.AddParameter("@lokasitbm", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@vendor_no", SqlDataType.varchar, Trim(CodeTextBox.Text), ParamDirection.Input, True)
        cn.AddParameter("@no_article", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@profile_center", SqlDataType.varchar, Trim(txt_carirute.Text), ParamDirection.Input, True)
        cn.AddParameter("@tgl_awal", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        cn.AddParameter("@tgl_akhir", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        cn.AddParameter("@ptp_pbh", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@jarak_prt", SqlDataType.varchar, Trim(txt_luas.Text), ParamDirection.Input, True)
        cn.AddParameter("@cost_scope", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@cost_element", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@currency", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@jam", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@departemen", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@bisnis_unit", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@cost_element_category", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@description", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@keterangan", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@luas_tbm", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@kodecustomer", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@jenis_rute", SqlDataType.varchar, "T. Rute", ParamDirection.Input, True)
        cn.AddParameter("@port_loading", SqlDataType.varchar, Trim(txt_carikodepelabuhan.Text), ParamDirection.Input, True)
        cn.AddParameter("@perkiraan", SqlDataType.varchar, Trim(txt_perkiraan.Text), ParamDirection.Input, True)
        cn.AddParameter("@ownership", SqlDataType.varchar, cb_ownership.Text, ParamDirection.Input, True)
        cn.AddParameter("@balance", SqlDataType.int, 0, ParamDirection.Input, True)
        cn.AddParameter("@fl", SqlDataType.Bit, False, ParamDirection.Input, True)
        cn.AddParameter("@CBy", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        cn.ExecuteCommand()
        ' A gate row is written only for a non-zero quantity. Val reads the leading number, so
        ' "12x" gives 12, while "" and "abc" give 0 and skip the gate row.
        If Val(txt_lokasitbm.Text) <> 0 Then
            ' The new route's id is found as the highest id with this customer name and branch.
            ' That finds the new row because the save handler has refused a customer name already
            ' used in the branch.
            SQL = "select max(id) from sapptr where customer = '" & Trim(txt_namalokasi.Text).Replace("'", "''") & "' and CBy = " & AppSettings.BranchNo
            ' GateridChange is still 1 here, so ApplyStatusChange skips its delete step and only
            ' inserts.
            ApplyStatusChange(CInt(cn.byob(SQL)))
        End If
    End Sub

    ''' <summary>
    ''' nilai goes in as one quoted literal with its quotes doubled, so O'Neil is written as
    ''' 'O''Neil'.
    ''' </summary>
    Sub RunUpdate(ByVal kolom As String, ByVal nilai As String)
        SQL = "update sapptr set " & kolom & " = '" & nilai.Replace("'", "''") & "'"
        cn.ExecuteNonQuery(SQL)
    End Sub

    Sub UpdateRecord()
        cn.SetCommand("sp_Update_PTR", CommandKind.StoredProcedure)
        cn.AddParameter("@no_urut", SqlDataType.int, 0, ParamDirection.Input, True)
        cn.AddParameter("@koderute", SqlDataType.varchar, Trim(txt_koderute.Text), ParamDirection.Input, True)
        cn.AddParameter("@customer", SqlDataType.varchar, Trim(txt_namalokasi.Text), ParamDirection.Input, True)
        cn.AddParameter("@kode_pelabuhan", SqlDataType.int, cb_caritarif.SelectedValue, ParamDirection.Input, True)
        cn.AddParameter("@plant", SqlDataType.varchar, Trim(txt_kodeplant.Text), ParamDirection.Input, True)
        cn.AddParameter("@port_loc", SqlDataType.varchar, Trim(txt_lokasipelabuhan.Text), ParamDirection.Input, True)
        cn.AddParameter("@kode_gate", SqlDataType.varchar, Trim(cb_gate.Text), ParamDirection.Input, True)
        cn.AddParameter("@jenis_truk", SqlDataType.varchar, Trim(txt_cariptr.Text), ParamDirection.Input, True)
        cn.AddParameter("@namaplant", SqlDataType.varchar, Trim(cb_plant.Text), ParamDirection.Input, True)
        cn.AddParameter("@namapt_sap", SqlDataType.varchar, Trim(cb_namapt.Text), ParamDirection.Input, True)
        cn.AddParameter("@lokasitbm", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@vendor_no", SqlDataType.varchar, Trim(CodeTextBox.Text), ParamDirection.Input, True)
        cn.AddParameter("@no_article", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@profile_center", SqlDataType.varchar, Trim(txt_carirute.Text), ParamDirection.Input, True)
        cn.AddParameter("@tgl_awal", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        cn.AddParameter("@tgl_akhir", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        cn.AddParameter("@ptp_pbh", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@jarak_prt", SqlDataType.varchar, Trim(txt_luas.Text), ParamDirection.Input, True)
        cn.AddParameter("@cost_scope", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@cost_element", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@currency", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@jam", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@departemen", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@bisnis_unit", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@cost_element_category", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@description", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@keterangan", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@luas_tbm", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@kodecustomer", SqlDataType.varchar, "", ParamDirection.Input, True)
        cn.AddParameter("@jenis_rute", SqlDataType.varchar, "T. Rute", ParamDirection.Input, True)
        cn.AddParameter("@port_loading", SqlDataType.varchar, Trim(txt_carikodepelabuhan.Text), ParamDirection.Input, True)
        cn.AddParameter("@perkiraan", SqlDataType.varchar, Trim(txt_perkiraan.Text), ParamDirection.Input, True)
        cn.AddParameter("@ownership", SqlDataType.varchar, cb_ownership.Text, ParamDirection.Input, True)
        cn.AddParameter("@balance", SqlDataType.int, 0, ParamDirection.Input, True)
        cn.AddParameter("@CBy", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        cn.AddParameter("@fl", SqlDataType.Bit, False, ParamDirection.Input, True)
        ' Val of an empty Label2 gives 0.
        cn.AddParameter("@id", SqlDataType.int, Val(Label2.Text), ParamDirection.Input, True)
        cn.ExecuteCommand()
        ' GateridChange is 0 in edit mode, so the route's old gate rows are deleted before a new
        ' one is inserted for IN or OUT.
        ApplyStatusChange(CInt(Val(Label2.Text)))
    End Sub

    Sub ApplyStatusChange(ByVal id As Integer)
        ' Each role index selects its own table from row SelectedIndex of RoleDatabases. The index must lie
        ' within that table's rows, or the row lookup throws.
        Dim tabel As String = CStr(AppSettings.RoleDatabases.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)("nama_tabel"))
        ' In edit mode the route's existing gate rows go first, so a save leaves at most one row
        ' per route. In add mode the id is new and there is nothing to delete.
        If GateridChange = 0 Then
            SQL = "delete from " & tabel & " where id_ptr = " & id
            cn.ExecuteNonQuery(SQL)
        End If
        ' Any status text other than IN or OUT inserts nothing. In edit mode the route then has no
        ' gate row.
        Select Case cb_status.Text
            Case "IN"
                ' IN always stores a positive amount: "-5" gives Val -5, Abs gives 5, and 5 is
                ' stored.
                SQL = "insert into " & tabel & " (id_ptr, jenis, jumlah) values (" & id & ", 'IN', " & Math.Abs(Val(txt_lokasitbm.Text)) & ")"
                cn.ExecuteNonQuery(SQL)
            Case "OUT"
                ' OUT always stores a negative amount by putting a minus in front of the absolute
                ' value, so "5" and "-5" are both stored as -5.
                SQL = "insert into " & tabel & " (id_ptr, jenis, jumlah) values (" & id & ", 'OUT', -" & Math.Abs(Val(txt_lokasitbm.Text)) & ")"
                cn.ExecuteNonQuery(SQL)
        End Select
    End Sub

    ''' <summary>
    ''' Label2 holds the id from the last LoadSelectedRow. btn_hapusdata_Click checks ptr_transaksi
    ''' for that id before calling this.
    ''' </summary>
    Sub DeleteEntry()
        SQL = "delete from sapptr where id = " & Val(Label2.Text)
        cn.ExecuteNonQuery(SQL)
    End Sub

    ''' <summary>
    ''' Order matters here. The grid has to be bound by LoadGrid before ConfigureGridColumns can
    ''' find its columns, and the saved "PTR" layout is applied last, after the columns exist.
    ''' Setting cb_status to index 0 throws if that combo has no items.
    ''' </summary>
    Sub ResetForm()
        cb_status.SelectedIndex = 0
        LoadOwnerList()
        LoadGrid(AppSettings.DefaultFilter)
        ConfigureGridColumns()
        btn_tambahdata.Enabled = True
        btn_ubahdata.Enabled = False
        btn_simpandata.Enabled = False
        btn_hapusdata.Enabled = False
        EditButton.Enabled = True
        btn_tutup.Enabled = True
        DataGrid.Enabled = True
        GroupBox1.Enabled = False
        AppSettings.LoadGridLayout(DataGridView, "PTR")
    End Sub

    ''' <summary>
    ''' cb_plant is set to HomeLocation before RefreshCategory runs, so a new route starts with
    ''' ownership OWN. cb_caritarif.SelectedIndex = 0 needs the port list that ResetForm has loaded.
    ''' </summary>
    Sub EnterAddMode()
        GroupBox1.Enabled = True
        DataGrid.Enabled = False
        btn_tambahdata.Enabled = False
        btn_ubahdata.Enabled = False
        btn_simpandata.Enabled = True
        btn_hapusdata.Enabled = False
        EditButton.Enabled = True
        btn_tutup.Enabled = True
        txt_koderute.Focus()
        cb_namapt.Text = AppSettings.bvzw
        cb_plant.Text = AppSettings.HomeLocation
        RefreshCategory()
        cb_caritarif.SelectedIndex = 0
        ' Mode 1 makes the save handler call SaveRecord and turns on the route-code mirror into
        ' txt_cari.
        GateridChange = 1
    End Sub

    ''' <summary>
    ''' The controls keep the values that LoadSelectedRow put in them. Mode 0 makes the save handler
    ''' call UpdateRecord, and makes ApplyStatusChange and the uniqueness checks work on the
    ''' existing id.
    ''' </summary>
    Sub EnterEditMode()
        GroupBox1.Enabled = True
        DataGrid.Enabled = False
        btn_tambahdata.Enabled = False
        btn_ubahdata.Enabled = False
        btn_simpandata.Enabled = True
        btn_hapusdata.Enabled = False
        EditButton.Enabled = True
        btn_tutup.Enabled = True
        GateridChange = 0
        txt_koderute.Focus()
    End Sub

    ''' <summary>
    ''' Runs after a successful save. The grid is reloaded first so it shows the saved change.
    ''' </summary>
    Sub ClearInputs()
        LoadGrid(AppSettings.DefaultFilter)
        GroupBox1.Enabled = False
        DataGrid.Enabled = True
        btn_tambahdata.Enabled = True
        btn_ubahdata.Enabled = False
        btn_simpandata.Enabled = False
        btn_hapusdata.Enabled = False
        EditButton.Enabled = True
        btn_tutup.Enabled = True
        btn_tambahdata.Focus()
        ' GateridChange is still 0 or 1 here, so clearing a non-empty route code also clears
        ' txt_cari through the mirror handler, and the grid reloads without the route-code filter.
        txt_koderute.Clear()
        txt_namalokasi.Clear()
        ' Index -1 leaves no port selected, so the port check in the save handler fails until the
        ' user picks one again.
        cb_caritarif.SelectedIndex = -1
        txt_kodeplant.Clear()
        txt_lokasipelabuhan.Clear()
        txt_cariptr.Clear()
        txt_carikodepelabuhan.Clear()
        txt_perkiraan.Clear()
        cb_ownership.SelectedIndex = 0
        CodeTextBox.Clear()
        txt_carirute.Clear()
        txt_luas.Clear()
        txt_lokasitbm.Clear()
        ' Back to idle, so ExitForm closes without asking and the route-code mirror stops.
        GateridChange = -1
    End Sub

    ''' <summary>
    ''' Runs after a delete and performs the same steps as ClearInputs.
    ''' </summary>
    Sub ResetInputs()
        LoadGrid(AppSettings.DefaultFilter)
        GroupBox1.Enabled = False
        DataGrid.Enabled = True
        btn_tambahdata.Enabled = True
        btn_ubahdata.Enabled = False
        btn_simpandata.Enabled = False
        btn_hapusdata.Enabled = False
        EditButton.Enabled = True
        btn_tutup.Enabled = True
        btn_tambahdata.Focus()
        txt_koderute.Clear()
        txt_namalokasi.Clear()
        cb_caritarif.SelectedIndex = -1
        txt_kodeplant.Clear()
        txt_lokasipelabuhan.Clear()
        txt_cariptr.Clear()
        txt_carikodepelabuhan.Clear()
        txt_perkiraan.Clear()
        cb_ownership.SelectedIndex = 0
        CodeTextBox.Clear()
        txt_carirute.Clear()
        txt_luas.Clear()
        txt_lokasitbm.Clear()
        GateridChange = -1
    End Sub

    ''' <summary>
    ''' Drops the edit without saving and without reloading the grid. EditButton ends up disabled
    ''' until a grid row is chosen again.
    ''' </summary>
    Sub CancelEdit()
        GroupBox1.Enabled = False
        DataGrid.Enabled = True
        btn_tambahdata.Enabled = True
        btn_tambahdata.Focus()
        btn_ubahdata.Enabled = False
        btn_simpandata.Enabled = False
        btn_hapusdata.Enabled = False
        EditButton.Enabled = False
        btn_tutup.Enabled = True
        ' The mode becomes -1 before the boxes are cleared, so clearing txt_koderute does not
        ' reach txt_cari and the grid filter stays as it was.
        GateridChange = -1
        txt_koderute.Clear()
        txt_namalokasi.Clear()
        cb_caritarif.SelectedIndex = -1
        txt_kodeplant.Clear()
        txt_lokasipelabuhan.Clear()
        txt_cariptr.Clear()
        txt_carikodepelabuhan.Clear()
        txt_perkiraan.Clear()
        cb_ownership.SelectedIndex = 0
        CodeTextBox.Clear()
        txt_carirute.Clear()
        txt_luas.Clear()
    End Sub

    Sub ExitForm()
        ' Only the idle mode closes at once. In add or edit mode the user must confirm closing
        ' unsaved input.
        If GateridChange = -1 Then
            Me.Close()
        ElseIf MsgBox("Data has not been saved. Close this form?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
        ' This runs whether or not the form closed.
        AppSettings.StartInAddMode = False
    End Sub

    Sub LoadSelectedRow()
        ' DevExpress gives group rows and "no row" negative handles, so only a real data row that
        ' is focused and selected fills the controls.
        If DataGridView.FocusedRowHandle >= 0 AndAlso DataGridView.SelectedRowsCount > 0 Then
            Label2.Text = CStr(DataGridView.GetFocusedRowCellValue("No."))
            txt_koderute.Text = CStr(DataGridView.GetFocusedRowCellValue("No.T. PTR"))
            txt_namalokasi.Text = CStr(DataGridView.GetFocusedRowCellValue("Customer"))
            ' The port combo is matched by code through its ValueMember, not by the name shown.
            cb_caritarif.SelectedValue = DataGridView.GetFocusedRowCellValue("kode_pelabuhan")
            txt_kodeplant.Text = CStr(DataGridView.GetFocusedRowCellValue("No. Plant"))
            txt_lokasipelabuhan.Text = CStr(DataGridView.GetFocusedRowCellValue("Port Location"))
            cb_gate.Text = CStr(DataGridView.GetFocusedRowCellValue("No. PTR"))
            txt_cariptr.Text = CStr(DataGridView.GetFocusedRowCellValue("Jenis Truk"))
            cb_plant.Text = CStr(DataGridView.GetFocusedRowCellValue("Plant"))
            txt_carikodepelabuhan.Text = CStr(DataGridView.GetFocusedRowCellValue("Port Loading"))
            cb_namapt.Text = CStr(DataGridView.GetFocusedRowCellValue("Nama PT"))
            txt_perkiraan.Text = CStr(DataGridView.GetFocusedRowCellValue("Perkiraan(Y/N)"))
            cb_ownership.Text = CStr(DataGridView.GetFocusedRowCellValue("Ownership"))
            CodeTextBox.Text = CStr(DataGridView.GetFocusedRowCellValue("Vendor Number"))
            txt_luas.Text = CStr(DataGridView.GetFocusedRowCellValue("Jarak"))
            ' The role's table is the same one that ApplyStatusChange writes to, so the quantity
            ' and type shown here are the ones saved with this route.
            Dim tabel As String = CStr(AppSettings.RoleDatabases.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)("nama_tabel"))
            SQL = "select jumlah from " & tabel & " where id_ptr = " & Val(Label2.Text)
            ' The stored amount is signed, so an OUT route shows, for example, -5. A later save
            ' with OUT takes the absolute value and stores -5 again.
            txt_lokasitbm.Text = CStr(cn.byob(SQL))
            SQL = "select jenis from " & tabel & " where id_ptr = " & Val(Label2.Text)
            cb_status.Text = CStr(cn.byob(SQL))
        End If
    End Sub

    Sub RefreshCategory()
        ' The comparison ignores case: "jakarta" against "JAKARTA" gives OWN. Any other plant,
        ' blank included, gives RENT.
        If UCase(AppSettings.HomeLocation) = UCase(cb_plant.Text) Then
            cb_ownership.Text = "OWN"
        Else
            cb_ownership.Text = "RENT"
        End If
    End Sub

    ''' <summary>
    ''' Binds the box to the query result: column 0 becomes the value and column 1 the display text.
    ''' Each call replaces the previous list.
    ''' </summary>
    Sub FillComboFromQuery(ByVal box As ComboBox, ByVal SQL As String)
        Dim datax As New DataSet
        datax.Clear()
        Me.SQL = SQL
        cn.FillDataSet(Me.SQL, datax)
        box.DataSource = datax.Tables(0).DefaultView
        box.ValueMember = datax.Tables(0).Columns(0).ToString
        box.DisplayMember = datax.Tables(0).Columns(1).ToString
        datax.Dispose()
    End Sub

    ''' <summary>
    ''' Returns True when a duplicate exists, that is, when another sapptr row in this branch has
    ''' the same trimmed route code. When bwbg is "Y", it always returns False.
    ''' </summary>
    Function IsCodeUnique() As Boolean
        If AppSettings.bwbg = "Y" Then Return False
        ' In add mode every row of the branch counts as a possible duplicate.
        If GateridChange = 1 Then
            SQL = "select koderute from sapptr where koderute = '" & Trim(txt_koderute.Text).Replace("'", "''") & "' and CBy = " & AppSettings.BranchNo
            existingCode = CStr(cn.byob(SQL))
            If Trim(txt_koderute.Text) = existingCode Then Return True
            Return False
        End If
        ' In edit mode the row being edited is left out by its id. For example, editing id 7 with
        ' a code that only id 7 has returns False.
        existingCode = CStr(cn.byob("select koderute from sapptr where id <> " & Val(Label2.Text) & " and koderute = '" & Trim(txt_koderute.Text).Replace("'", "''") & "' and CBy = " & AppSettings.BranchNo))
        If Trim(txt_koderute.Text) = existingCode Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Returns True when the trimmed customer name already belongs to another sapptr row of this
    ''' branch. In add mode every row is compared, and in edit mode the row with Label2's id is
    ''' skipped. The save handler refuses the save on True.
    ''' </summary>
    Function IsNameUnique() As Boolean
        If GateridChange = 1 Then
            SQL = "select customer from sapptr where customer = '" & Trim(txt_namalokasi.Text).Replace("'", "''") & "' and CBy = " & AppSettings.BranchNo
            existingName = CStr(cn.byob(SQL))
            If Trim(txt_namalokasi.Text) = existingName Then Return True
            Return False
        End If
        existingName = CStr(cn.byob("select customer from sapptr where id <> " & Val(Label2.Text) & " and customer = '" & Trim(txt_namalokasi.Text).Replace("'", "''") & "' and CBy = " & AppSettings.BranchNo))
        If Trim(txt_namalokasi.Text) = existingName Then Return True
        Return False
    End Function

    Private Sub EntryForm9_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' cb_gate is bound first so that its plant and company lists can follow its selection.
        FillComboFromQuery(cb_gate, "select kode_ptr, nama_ptr from mst_ptr")
        cb_caritarif.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cb_caritarif.AutoCompleteSource = AutoCompleteSource.ListItems
        ' ResetForm runs before EnterAddMode in both branches because add mode selects the first
        ' entry of the port list that ResetForm loads.
        If AppSettings.StartInAddMode Then
            ResetForm()
            EnterAddMode()
        Else
            ResetForm()
        End If
        ' Only UPPER and LOWER, in any case, change the name box. Any other value leaves its
        ' casing as it is.
        Select Case UCase(AppSettings.NameCasing)
            Case "UPPER"
                txt_namalokasi.CharacterCasing = CharacterCasing.Upper
            Case "LOWER"
                txt_namalokasi.CharacterCasing = CharacterCasing.Lower
        End Select
        cb_namapt.Text = ""
        ' Route codes are always typed in upper case, whatever NameCasing sets for the name box.
        txt_koderute.CharacterCasing = CharacterCasing.Upper
        AppSettings.LoadGridLayout(DataGridView, "PTR")
    End Sub

    Private Sub btn_tambahdata_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_tambahdata.Click
        ' Role index 0 skips the HasAccess check, but the add right is checked for every role.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("PTR") Then
            MsgBox("You have no access to this menu.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanAdd("PTR") Then
            MsgBox("You are not allowed to add data.", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterAddMode()
    End Sub

    Private Sub btn_ubahdata_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_ubahdata.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("PTR") Then
            MsgBox("You have no access to this menu.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("PTR") Then
            MsgBox("You are not allowed to edit data.", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterEditMode()
    End Sub

    ''' <summary>
    ''' The checks run in this order: route code, ship-to name, port, vendor length, gate type,
    ''' duplicate name, plant. The first one that fails shows its message and stops the save.
    ''' </summary>
    Private Sub btn_simpandata_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_simpandata.Click
        If Trim(txt_koderute.Text) = "" Then
            MsgBox("Route code must be filled in.", MsgBoxStyle.Information)
            txt_koderute.Focus()
            Exit Sub
        End If
        If Trim(txt_namalokasi.Text) = "" Then
            MsgBox("Ship to must be filled in.", MsgBoxStyle.Information)
            txt_namalokasi.Focus()
            Exit Sub
        End If
        ' This catches both a combo with no list entry chosen and one whose text is blank.
        If cb_caritarif.SelectedIndex = -1 Or Trim(cb_caritarif.Text) = "" Then
            MsgBox("Port must be selected.", MsgBoxStyle.Information)
            cb_caritarif.Focus()
            Exit Sub
        End If
        ' A blank vendor number passes. Otherwise the untrimmed text must be exactly 10 characters
        ' long, so "123456789" (9) is refused.
        If Trim(CodeTextBox.Text) <> "" And Not Trim(CodeTextBox.Text.Length) = 10 Then
            MsgBox("Vendor number must be 10 digits.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' A gate type is needed only when a non-zero quantity will be written. A blank or zero
        ' quantity saves without one.
        If Val(txt_lokasitbm.Text) <> 0 AndAlso (cb_status.SelectedIndex = -1 Or Trim(cb_status.Text) = "") Then
            MsgBox("Gate type must be selected.", MsgBoxStyle.Information)
            cb_status.Focus()
            Exit Sub
        End If
        If IsNameUnique() Then
            MsgBox("Ship to already exists.", MsgBoxStyle.Critical)
            txt_namalokasi.Focus()
            Exit Sub
        End If
        If Trim(cb_plant.Text) = "" Then
            MsgBox("Plant must be filled in.", MsgBoxStyle.Information)
            cb_plant.Focus()
            Exit Sub
        End If
        ' Mode 1 inserts. Every other mode that can reach this point (edit, 0) updates the row in
        ' Label2.
        If GateridChange = 1 Then
            SaveRecord()
        Else
            UpdateRecord()
        End If
        ClearInputs()
    End Sub

    Private Sub btn_hapusdata_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_hapusdata.Click
        ' Deleting needs the same menu access check, then the delete right.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("PTR") Then
            MsgBox("You have no access to this menu.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanDelete("PTR") Then
            MsgBox("You are not allowed to delete data.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' A route that any ptr_transaksi row still refers to cannot be deleted.
        SQL = "select count(*) from ptr_transaksi where id_ptr = " & Val(Label2.Text) & ""
        If cn.byob(SQL) > 0 Then
            MsgBox("Data is still in use and cannot be deleted.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Delete this data?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DeleteEntry()
            ResetInputs()
        End If
    End Sub

    ''' <summary>
    ''' Acts as the cancel button: it drops the current input and returns to idle.
    ''' </summary>
    Private Sub EditButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditButton.Click
        CancelEdit()
    End Sub

    Private Sub btn_tutup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_tutup.Click
        ExitForm()
    End Sub

    ''' <summary>
    ''' sender is typed as Object, so BackColor is set through late binding. The box with focus is
    ''' shown in aquamarine and goes back to white on Leave.
    ''' </summary>
    Private Sub TextBox_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txt_carirute.Enter, CodeTextBox.Enter, txt_cariptr.Enter, txt_lokasipelabuhan.Enter, txt_kodeplant.Enter, txt_namalokasi.Enter, txt_luas.Enter, txt_carikodepelabuhan.Enter, txt_lokasitbm.Enter, txt_perkiraan.Enter, txt_koderute.Enter
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub TextBox_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txt_carirute.Leave, CodeTextBox.Leave, txt_cariptr.Leave, txt_lokasipelabuhan.Leave, txt_kodeplant.Leave, txt_namalokasi.Leave, txt_luas.Leave, txt_carikodepelabuhan.Leave, txt_lokasitbm.Leave, txt_perkiraan.Leave, txt_koderute.Leave
        sender.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' A single click only shows the row and enables the edit and delete buttons. The mode flag
    ''' does not change, so nothing is editable yet.
    ''' </summary>
    Private Sub DataGridView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView.Click
        If DataGridView.GetSelectedRows.Length <> 0 Then
            LoadSelectedRow()
            EditButton.Enabled = True
            btn_ubahdata.Enabled = True
            btn_hapusdata.Enabled = True
            btn_simpandata.Enabled = False
            btn_tambahdata.Enabled = False
        End If
    End Sub

    Private Sub DataGridView_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView.DoubleClick
        If DataGridView.GetSelectedRows.Length <> 0 Then
            ' The row is loaded into the controls before the rights checks, so its values are
            ' still shown when editing is refused.
            LoadSelectedRow()
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("PTR") Then
                MsgBox("You have no access to this menu.", MsgBoxStyle.Information)
                Exit Sub
            End If
            If Not AppSettings.CanEdit("PTR") Then
                MsgBox("You are not allowed to edit data.", MsgBoxStyle.Information)
                Exit Sub
            End If
            EnterEditMode()
        End If
    End Sub

    ''' <summary>
    ''' Runs the same steps as a click, so moving through the grid with the arrow keys keeps the
    ''' controls in step with the focused row.
    ''' </summary>
    Private Sub DataGridView_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView.KeyUp
        If DataGridView.GetSelectedRows.Length <> 0 Then
            LoadSelectedRow()
            EditButton.Enabled = True
            btn_ubahdata.Enabled = True
            btn_hapusdata.Enabled = True
            btn_simpandata.Enabled = False
            btn_tambahdata.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the next control only when the combo has a choice. Otherwise focus stays so
    ''' the user can still pick one.
    ''' </summary>
    Private Sub ComboBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cb_caritarif.KeyPress, cb_status.KeyPress
        If e.KeyChar = Chr(13) AndAlso Not (sender.SelectedIndex = -1 Or Trim(sender.Text) = "") Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Enter acts like Tab, so the user can move through the form from the keyboard.
    ''' </summary>
    Private Sub Control_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txt_carirute.KeyPress, txt_cariptr.KeyPress, txt_lokasipelabuhan.KeyPress, txt_kodeplant.KeyPress, txt_namalokasi.KeyPress, txt_carikodepelabuhan.KeyPress, txt_lokasitbm.KeyPress, cb_ownership.KeyPress, txt_perkiraan.KeyPress, txt_koderute.KeyPress, cb_plant.KeyPress, cb_namapt.KeyPress, cb_gate.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Used for the vendor number and distance boxes: Enter moves on, and the key filter below
    ''' keeps other characters out.
    ''' </summary>
    Private Sub NumericKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles CodeTextBox.KeyPress, txt_luas.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
        ' Backspace is always let through. Every other key, Enter included, must pass IsNumericKey, or it
        ' is replaced by Chr(0), which the text box does not insert.
        If e.KeyChar <> Chr(8) AndAlso Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' The list drops open on entry, and an empty choice becomes the first entry so the combo
    ''' always has a value to move on with.
    ''' </summary>
    Private Sub ComboBox_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles cb_caritarif.Enter, cb_ownership.Enter, cb_status.Enter
        sender.DroppedDown = True
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' The export options are built before the dialog. Cancelling returns before anything is
    ''' written.
    ''' </summary>
    Private Sub ExportMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExportMenuItem.Click
        Dim dlg As New SaveFileDialog
        dlg.Filter = "Excel Files|*.xlsx"
        Dim opsi As New DevExpress.XtraPrinting.XlsxExportOptions
        opsi.ExportMode = DevExpress.XtraPrinting.XlsxExportMode.SingleFilePageByPage
        If dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        DataGridView.ExportToXlsx(dlg.FileName, opsi)
    End Sub

    Private Sub ImportMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImportMenuItem.Click
        ' The import both adds and changes routes, so it needs the add and the edit right.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("PTR") Then
            MsgBox("You have no access to this menu.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanAdd("PTR") Then
            MsgBox("You are not allowed to add data.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("PTR") Then
            MsgBox("You are not allowed to edit data.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The work happens in OpenFileDialog1_FileOk, which fires only when the user accepts a
        ' file in the dialog.
        MsgBox("Make sure the Excel file follows the import template.", MsgBoxStyle.Information)
        If MsgBox("Import data from Excel?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            OpenFileDialog1.Filter = "Excel Files|*.xls;*.xlsx"
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Cells are read by position in the columns of LoadGrid's select: 0 is the id flag and 1
    ''' onward are no_urut, koderute and the rest. Cell 5 (the port name) is skipped, and CBy always
    ''' comes from BranchNo, not from the sheet.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Dim data As New DataSet
        data.Clear()
        cn.FillFromConnection("select * from [Sheet1$]", data, "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & OpenFileDialog1.FileName & ";Extended Properties=Excel 12.0;")
        Dim jumlahBaru As Integer = 0
        Dim jumlahUbah As Integer = 0
        ' Empty cells of text columns become empty strings. Typed columns keep DBNull, which the
        ' date checks below read as empty text.
        For baris As Integer = 0 To data.Tables(0).Rows.Count - 1
            For kolom As Integer = 0 To data.Tables(0).Columns.Count - 1
                If IsDBNull(data.Tables(0).Rows(baris).Item(kolom)) AndAlso data.Tables(0).Columns(kolom).DataType Is GetType(String) Then
                    data.Tables(0).Rows(baris).Item(kolom) = ""
                End If
            Next
        Next
        ' A row is inserted when its first cell equals 0, updated under that id when it is greater
        ' than 0, and otherwise counted in neither total. First cells 0, 12 and -1 give "Inserted:
        ' 1, updated: 1".
        For baris As Integer = 0 To data.Tables(0).Rows.Count - 1
            Dim flag As Object = data.Tables(0).Rows(baris).Item(0)
            If flag = 0 Then
                cn.SetCommand("sp_Import_PTR", CommandKind.StoredProcedure)
                cn.AddParameter("@no_urut", SqlDataType.int, data.Tables(0).Rows(baris).Item(1), ParamDirection.Input, True)
                cn.AddParameter("@koderute", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(2), ParamDirection.Input, True)
                cn.AddParameter("@customer", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(3), ParamDirection.Input, True)
                cn.AddParameter("@kode_pelabuhan", SqlDataType.int, data.Tables(0).Rows(baris).Item(4), ParamDirection.Input, True)
                cn.AddParameter("@plant", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(6), ParamDirection.Input, True)
                cn.AddParameter("@port_loc", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(7), ParamDirection.Input, True)
                cn.AddParameter("@kode_gate", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(8), ParamDirection.Input, True)
                cn.AddParameter("@jenis_truk", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(9), ParamDirection.Input, True)
                cn.AddParameter("@namaplant", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(10), ParamDirection.Input, True)
                cn.AddParameter("@namapt_sap", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(11), ParamDirection.Input, True)
                cn.AddParameter("@lokasitbm", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(12), ParamDirection.Input, True)
                cn.AddParameter("@vendor_no", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(13), ParamDirection.Input, True)
                cn.AddParameter("@no_article", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(14), ParamDirection.Input, True)
                cn.AddParameter("@profile_center", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(15), ParamDirection.Input, True)
                ' A blank date cell is sent as a database null, and any other value is passed
                ' through as it is.
                If Convert.ToString(data.Tables(0).Rows(baris).Item(16)) = "" Then
                    cn.AddParameter("@tgl_awal", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    cn.AddParameter("@tgl_awal", SqlDataType.DateTime, data.Tables(0).Rows(baris).Item(16), ParamDirection.Input, True)
                End If
                If Convert.ToString(data.Tables(0).Rows(baris).Item(17)) = "" Then
                    cn.AddParameter("@tgl_akhir", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    cn.AddParameter("@tgl_akhir", SqlDataType.DateTime, data.Tables(0).Rows(baris).Item(17), ParamDirection.Input, True)
                End If
                cn.AddParameter("@ptp_pbh", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(18), ParamDirection.Input, True)
                cn.AddParameter("@jarak_prt", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(19), ParamDirection.Input, True)
                cn.AddParameter("@cost_scope", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(20), ParamDirection.Input, True)
                cn.AddParameter("@cost_element", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(21), ParamDirection.Input, True)
                cn.AddParameter("@currency", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(22), ParamDirection.Input, True)
                cn.AddParameter("@jam", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(23), ParamDirection.Input, True)
                cn.AddParameter("@departemen", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(24), ParamDirection.Input, True)
                cn.AddParameter("@bisnis_unit", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(25), ParamDirection.Input, True)
                cn.AddParameter("@cost_element_category", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(26), ParamDirection.Input, True)
                cn.AddParameter("@description", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(27), ParamDirection.Input, True)
                cn.AddParameter("@keterangan", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(28), ParamDirection.Input, True)
                cn.AddParameter("@luas_tbm", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(29), ParamDirection.Input, True)
                cn.AddParameter("@kodecustomer", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(30), ParamDirection.Input, True)
                cn.AddParameter("@jenis_rute", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(31), ParamDirection.Input, True)
                cn.AddParameter("@port_loading", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(32), ParamDirection.Input, True)
                cn.AddParameter("@perkiraan", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(33), ParamDirection.Input, True)
                cn.AddParameter("@ownership", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(34), ParamDirection.Input, True)
                cn.AddParameter("@balance", SqlDataType.int, data.Tables(0).Rows(baris).Item(35), ParamDirection.Input, True)
                cn.AddParameter("@CBy", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
                cn.ExecuteCommand()
                jumlahBaru += 1
            ElseIf flag > 0 Then
                ' The update sends the same fields as the insert, plus @id taken from the row's
                ' first cell.
                cn.SetCommand("sp_ImportUpdate_PTR", CommandKind.StoredProcedure)
                cn.AddParameter("@no_urut", SqlDataType.int, data.Tables(0).Rows(baris).Item(1), ParamDirection.Input, True)
                cn.AddParameter("@koderute", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(2), ParamDirection.Input, True)
                cn.AddParameter("@customer", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(3), ParamDirection.Input, True)
                cn.AddParameter("@kode_pelabuhan", SqlDataType.int, data.Tables(0).Rows(baris).Item(4), ParamDirection.Input, True)
                cn.AddParameter("@plant", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(6), ParamDirection.Input, True)
                cn.AddParameter("@port_loc", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(7), ParamDirection.Input, True)
                cn.AddParameter("@kode_gate", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(8), ParamDirection.Input, True)
                cn.AddParameter("@jenis_truk", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(9), ParamDirection.Input, True)
                cn.AddParameter("@namaplant", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(10), ParamDirection.Input, True)
                cn.AddParameter("@namapt_sap", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(11), ParamDirection.Input, True)
                cn.AddParameter("@lokasitbm", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(12), ParamDirection.Input, True)
                cn.AddParameter("@vendor_no", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(13), ParamDirection.Input, True)
                cn.AddParameter("@no_article", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(14), ParamDirection.Input, True)
                cn.AddParameter("@profile_center", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(15), ParamDirection.Input, True)
                If Convert.ToString(data.Tables(0).Rows(baris).Item(16)) = "" Then
                    cn.AddParameter("@tgl_awal", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    cn.AddParameter("@tgl_awal", SqlDataType.DateTime, data.Tables(0).Rows(baris).Item(16), ParamDirection.Input, True)
                End If
                If Convert.ToString(data.Tables(0).Rows(baris).Item(17)) = "" Then
                    cn.AddParameter("@tgl_akhir", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    cn.AddParameter("@tgl_akhir", SqlDataType.DateTime, data.Tables(0).Rows(baris).Item(17), ParamDirection.Input, True)
                End If
                cn.AddParameter("@ptp_pbh", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(18), ParamDirection.Input, True)
                cn.AddParameter("@jarak_prt", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(19), ParamDirection.Input, True)
                cn.AddParameter("@cost_scope", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(20), ParamDirection.Input, True)
                cn.AddParameter("@cost_element", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(21), ParamDirection.Input, True)
                cn.AddParameter("@currency", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(22), ParamDirection.Input, True)
                cn.AddParameter("@jam", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(23), ParamDirection.Input, True)
                cn.AddParameter("@departemen", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(24), ParamDirection.Input, True)
                cn.AddParameter("@bisnis_unit", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(25), ParamDirection.Input, True)
                cn.AddParameter("@cost_element_category", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(26), ParamDirection.Input, True)
                cn.AddParameter("@description", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(27), ParamDirection.Input, True)
                cn.AddParameter("@keterangan", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(28), ParamDirection.Input, True)
                cn.AddParameter("@luas_tbm", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(29), ParamDirection.Input, True)
                cn.AddParameter("@kodecustomer", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(30), ParamDirection.Input, True)
                cn.AddParameter("@jenis_rute", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(31), ParamDirection.Input, True)
                cn.AddParameter("@port_loading", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(32), ParamDirection.Input, True)
                cn.AddParameter("@perkiraan", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(33), ParamDirection.Input, True)
                cn.AddParameter("@ownership", SqlDataType.varchar, data.Tables(0).Rows(baris).Item(34), ParamDirection.Input, True)
                cn.AddParameter("@balance", SqlDataType.int, data.Tables(0).Rows(baris).Item(35), ParamDirection.Input, True)
                cn.AddParameter("@CBy", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
                cn.AddParameter("@id", SqlDataType.int, data.Tables(0).Rows(baris).Item(0), ParamDirection.Input, True)
                cn.ExecuteCommand()
                jumlahUbah += 1
            End If
        Next
        ' Reports both counts. Rows skipped by the flag test appear in neither.
        MsgBox("Inserted: " & jumlahBaru & ", updated: " & jumlahUbah, MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Leaving the plant box works out ownership again, so a typed plant sets OWN or RENT before
    ''' the save.
    ''' </summary>
    Private Sub cb_plant_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cb_plant.Validating
        RefreshCategory()
    End Sub

    ''' <summary>
    ''' The customer filter is blank, which matches every customer. Only the route-code text in
    ''' txt_cari still filters the grid.
    ''' </summary>
    Private Sub SearchButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SearchButton.Click
        LoadGrid("")
    End Sub

    Private Sub DataGridView_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView.KeyDown
        ' F1 shows the sapptr id of the focused row, read from the hidden "No." column.
        If e.KeyCode = Keys.F1 Then
            MsgBox(DataGridView.GetFocusedRowCellValue("No."), MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub ExportToXslToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExportToXslToolStripMenuItem.Click
        ' Hands the grid, the "PTR" key and this form to the shared grid menu in AppSettings.
        AppSettings.ShowGridMenu(DataGridView, "PTR", Me)
    End Sub

    Private Sub EntryForm9_FormClosing(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Clears StartInAddMode, which Load reads to open straight into add mode. The next opening starts
        ' idle unless StartInAddMode is set again.
        AppSettings.StartInAddMode = False
        ' Handles FormClosed, so it runs once the form has closed, however it was closed.
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' While adding or editing, each change to the route code is copied into txt_cari, which
    ''' reloads the grid. Typing "R1" lists the existing routes whose code contains R1.
    ''' </summary>
    Private Sub txt_koderute_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_koderute.TextChanged
        If GateridChange <> -1 Then
            txt_cari.Text = txt_koderute.Text
        End If
    End Sub

    ''' <summary>
    ''' Every change, typed or copied in, runs a new query with no customer filter.
    ''' </summary>
    Private Sub txt_cari_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt_cari.TextChanged
        LoadGrid("")
    End Sub

    ''' <summary>
    ''' Each new gate selection rebinds the plant and company lists to the master rows whose
    ''' kode_ptr equals the text shown in cb_gate. Quotes are doubled so that text stays one
    ''' literal.
    ''' </summary>
    Private Sub cb_gate_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cb_gate.SelectedIndexChanged
        FillComboFromQuery(cb_plant, "select kode_plant, nama_plant from mst_plant where kode_ptr = '" & cb_gate.Text.Replace("'", "''") & "'")
        FillComboFromQuery(cb_namapt, "select kode_pt, nama_pt from mst_pt where kode_ptr = '" & cb_gate.Text.Replace("'", "''") & "'")
    End Sub

    ''' <summary>
    ''' Selecting index 0 here fires SelectedIndexChanged, and for cb_gate that reloads the plant
    ''' and company lists before the dropdown opens.
    ''' </summary>
    Private Sub ComboBox_EnterDropDown(ByVal sender As Object, ByVal e As EventArgs) Handles cb_plant.Enter, cb_namapt.Enter, cb_gate.Enter
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
        sender.DroppedDown = True
    End Sub
End Class

''' <summary>
''' A maintenance form lists the rows that the stored procedure LP_CabangMuatViewAll returns for the
''' current branch, and it adds, edits and deletes rows in au_CB and at_CB. The Status field drives
''' the flow: -1 means browsing, 1 means adding and 0 means editing. Reset, EnableEntry, EditState,
''' SaveState, DeleteState and CancelState each set the buttons, the entry group and the grid to
''' match. btnOK validates the input, checks for a duplicate code and then calls SaveAdd or SaveEdit
''' according to Status. Each save first runs a stored procedure and then writes the trimmed name
''' into both tables by ID with plain SQL, all through the single DataAccess3 instance.
''' </summary>
Public Class RecordForm2
    ''' <summary>
    ''' Holds the grid rows; VResetGrid clears it and refills it on each reload, so it is reused for
    ''' the form's whole lifetime.
    ''' </summary>
    Dim dsLookupTable As New DataSet
    Dim dsGridView As New DataSet
    ''' <summary>
    ''' Every query, command and stored-procedure call in the form goes through this one shared
    ''' connection object.
    ''' </summary>
    Dim conn As New DataAccess3
    ''' <summary>
    ''' Scratch SQL text shared by most methods, and each caller overwrites it just before use, so
    ''' nothing should rely on its value between calls.
    ''' </summary>
    Dim tableLookupTable As String
    ''' <summary>
    ''' Starts at -1 (browsing); EnableEntry sets 1 and EditState sets 0, and ExitForm and
    ''' CheckRecordExist read it.
    ''' </summary>
    Dim Status As Integer = -1
    Dim ID As String
    Dim Code As String
    Dim isError As Boolean = False
    ''' <summary>
    ''' Reset sets this to "KC", and LoadSourceGrid puts it in front of each generated code, so
    ''' Reset must run before EnableEntry.
    ''' </summary>
    Dim prefix As String = ""

    ''' <summary>
    ''' Binds a lookup editor to the first table returned by the given SQL. The query must return a
    ''' column named Name, because that column is both the display and value member; Reset meets
    ''' this with "Nama AS Name". The second parameter only becomes the column caption.
    ''' </summary>
    Sub LookUp(controlName As DevExpress.XtraEditors.LookUpEdit, tableName As String, vSortBy As String)
        Dim dsLookUp As DataSet = New DataSet

        tableLookupTable = tableName
        conn.FillDataSet(tableLookupTable, dsLookUp)
        controlName.Properties.DataSource = (dsLookUp.Tables(0))
        controlName.Properties.DisplayMember = "Name"
        controlName.Properties.ValueMember = "Name"
        ' Columns must be populated before the "Name" column can be looked up by key on the next
        ' line.
        controlName.Properties.PopulateColumns()
        controlName.Properties.Columns("Name").Caption = vSortBy
        controlName.Properties.PopupWidth = 320
    End Sub

    Private Sub RecordForm2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both branches call Reset so the grid and the parent lookup are filled; in add mode
        ' EnableEntry then opens the entry group with a fresh code.
        If AppSettings.StartInAddMode = True Then
            Reset()
            EnableEntry()
        Else
            Reset()
        End If
    End Sub

    ''' <summary>
    ''' Hides and renames columns by field name, so it can only run after the grid is bound and its
    ''' columns exist, as VResetGrid arranges.
    ''' </summary>
    Sub InitGrid()
        GridView1.Columns("ID").Visible() = False
        GridView1.Columns("Biaya").Visible() = False
        GridView1.Columns("Kode").Caption() = "Kode Tugu"
        GridView1.Columns("Nama").Caption() = "Nama Cabang"
        GridView1.Columns("CB").Visible() = False
        GridView1.Columns("NoAkun").Visible() = False
        GridView1.Columns("NmAkun").Visible() = False
        GridView1.Columns("Tambahan").Visible() = False
        GridView1.Columns("Type").Visible() = False
        GridView1.Columns("KodeKanPerwakilan").Visible() = False
        GridView1.Columns("KodeKanConsigneer").Visible() = False
        GridView1.Columns("NoTelp").Visible() = False
        GridView1.Columns("Fax").Visible() = False
        GridView1.Columns("NoHP").Visible() = False
        GridView1.Columns("NmPIC").Visible() = False
        GridView1.Columns("NoHpPIC").Visible() = False
        GridView1.Columns("KategoriAgen").Visible() = False
        GridView1.Columns("KodeTugu").Visible() = False
        GridView1.Columns("HargaTugu").Visible() = False
        GridView1.Columns("KodeKabupaten").Visible() = False
        GridView1.Columns("KodeKecamatan").Visible() = False
        GridView1.Columns("KodePos").Visible() = False
        GridView1.Columns("SaldoModalPending").Visible() = False
        GridView1.Columns("SaldoModalExpedisiPending").Visible() = False
        GridView1.Columns("JarakTempuh").Visible() = False
        GridView1.Columns("FromSeq").Visible() = False
        GridView1.Columns("ToSeq").Visible() = False
        GridView1.Columns("NoPI").Visible() = False
        GridView1.Columns("NoPO").Visible() = False
        GridView1.Columns("PI_Administrasi").Visible() = False
        GridView1.Columns("PI_Meterai").Visible() = False
        GridView1.Columns("PO_Administrasi").Visible() = False
        GridView1.Columns("PO_Meterai").Visible() = False
        GridView1.Columns("FlagKirimToTMS").Visible() = False
        GridView1.Columns("TglFlagKirimToTMS").Visible() = False
        GridView1.Columns("FeeRealisasiKm").Visible() = False
        GridView1.Columns("CashBack").Visible() = False
        GridView1.Columns("FeeMuat").Visible() = False
    End Sub

    ''' <summary>
    ''' Reloads the grid for AppSettings.BranchNo. The dataset is cleared first so the refill does
    ''' not add to the old rows. The saved layout under "appXMTMTugu" is applied last, so it can
    ''' override the widths and visibility set just before.
    ''' </summary>
    Public Sub VResetGrid()
        dsLookupTable.Clear()
        tableLookupTable = "Exec LP_CabangMuatViewAll '" & AppSettings.BranchNo & "'"
        conn.FillDataSet(tableLookupTable, dsLookupTable)
        _dataGrid.DataSource = dsLookupTable.Tables(0).DefaultView
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.BestFitColumns()
        ' Adds a count summary on Nama, formatted with thousands separators and no decimals.
        GridView1.Columns("Nama").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        GridView1.Columns("Nama").SummaryItem.DisplayFormat = "{0:n0}"
        Call InitGrid()
        AppSettings.LoadGridLayout(GridView1, "appXMTMTugu")
    End Sub

    ''' <summary>
    ''' Inserts through AT_Add with only the code, the name and the parent text taken from the form.
    ''' Every other text field is sent empty, the two PI_ dates are sent as null, and Biaya is fixed
    ''' at 12. Val on Label4 turns a blank into 0 and stops at the first non-numeric character, so
    ''' "37x" becomes 37.
    ''' </summary>
    Sub SaveAdd()
        conn.SetCommand("AT_Add", CommandKind.StoredProcedure)
        conn.AddParameter("@id", SqlDataType.int, Val(Label4.Text), ParamDirection.Input, True)
        conn.AddParameter("@Kode", SqlDataType.varchar, Trim(txtCode.Text), ParamDirection.Input, True)
        conn.AddParameter("@Nama", SqlDataType.varchar, Trim(txtName.Text), ParamDirection.Input, True)
        conn.AddParameter("@Biaya", SqlDataType.int, 12, ParamDirection.Input, True)
        conn.AddParameter("@CB", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkun", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NmAkun", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@Tambahan", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@Type", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@KodeKanPerwakilan", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@KodeKanConsigneer", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoTelp", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@Fax", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoHP", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@PI_Administrasi", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        conn.AddParameter("@PI_Meterai", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        ' The parent chosen in LookUpEditParent is stored in the PO_Administrasi parameter.
        conn.AddParameter("@PO_Administrasi", SqlDataType.varchar, LookUpEditParent.Text, ParamDirection.Input, True)
        conn.AddParameter("@PO_Meterai", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunHutang", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunTitipan", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunModalPending", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunKomisiPelangganPrepaid", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunKomisi", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunTaxKomisi", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunHutangKeAgen", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunHutangToko", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunTitipanPremi", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunHutangPremi", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunModalExpedisi", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@FeeRealisasiKm", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@CashBack", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@FeeMuat", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@FeeMuatCashback", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@EntryTglJam", SqlDataType.int, 0, ParamDirection.Input, True)
        ' AppSettings.BranchNo is passed here as the @UpdTglJam value, and EntryTglJam is fixed at
        ' 0.
        conn.AddParameter("@UpdTglJam", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        conn.AddParameter("@EntryStatus", SqlDataType.Bit, True, ParamDirection.Input, True)
        conn.ExecuteCommand()

        ' Finds the new row's ID by its trimmed name. Doubling single quotes keeps a name such as
        ' O'Neil as one SQL literal ('O''Neil'). If several rows share the name, the ID that comes
        ' back is whatever conn.byob returns for that query.
        tableLookupTable = "select ID from au_CB where Nama = '" & Replace(Trim(txtName.Text), "'", "''") & "'"
        Dim newId As Integer = CInt(conn.byob(tableLookupTable))
        AddRecord(newId)
    End Sub

    ''' <summary>
    ''' Writes the trimmed name into au_CB and at_CB for the given ID, one statement after the other
    ''' with no shared transaction. SaveAdd passes the ID it looked up by name.
    ''' </summary>
    Public Sub AddRecord(recordId As Integer)
        tableLookupTable = "Update au_CB set Nama = '" & Replace(Trim(txtName.Text), "'", "''") & "' where ID = " & recordId & ""
        conn.ExecuteNonQuery(tableLookupTable)
        tableLookupTable = "Update at_CB set Nama = '" & Replace(Trim(txtName.Text), "'", "''") & "' where ID = " & recordId & ""
        conn.ExecuteNonQuery(tableLookupTable)
    End Sub

    Sub SaveEdit()
        conn.SetCommand("AT_Edit", CommandKind.StoredProcedure)
        conn.AddParameter("@Kode", SqlDataType.varchar, Trim(txtCode.Text), ParamDirection.Input, True)
        conn.AddParameter("@Nama", SqlDataType.varchar, Trim(txtName.Text), ParamDirection.Input, True)
        conn.AddParameter("@Biaya", SqlDataType.int, 12, ParamDirection.Input, True)
        conn.AddParameter("@CB", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkun", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NmAkun", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@Tambahan", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@Type", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@KodeKanPerwakilan", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@KodeKanConsigneer", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoTelp", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@Fax", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoHP", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@PI_Administrasi", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        conn.AddParameter("@PI_Meterai", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        conn.AddParameter("@PO_Administrasi", SqlDataType.varchar, LookUpEditParent.Text, ParamDirection.Input, True)
        conn.AddParameter("@PO_Meterai", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunHutang", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunTitipan", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunModalPending", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunKomisiPelangganPrepaid", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunKomisi", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunTaxKomisi", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunHutangKeAgen", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunHutangToko", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunTitipanPremi", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunHutangPremi", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@NoAkunModalExpedisi", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@FeeRealisasiKm", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@CashBack", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@FeeMuat", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@FeeMuatCashback", SqlDataType.varchar, "", ParamDirection.Input, True)
        conn.AddParameter("@EntryTglJam", SqlDataType.int, 0, ParamDirection.Input, True)
        conn.AddParameter("@UpdTglJam", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        conn.AddParameter("@EntryStatus", SqlDataType.Bit, True, ParamDirection.Input, True)
        conn.AddParameter("@ID", SqlDataType.int, Val(LabelID.Text), ParamDirection.Input, True)
        conn.ExecuteCommand()

        ' Val gives 0 for a blank LabelID, and CInt then makes the name updates target ID 0.
        EditRecord(CInt(Val(LabelID.Text)))
    End Sub

    Public Sub EditRecord(recordId As Integer)
        tableLookupTable = "Update au_CB set Nama = '" & Replace(Trim(txtName.Text), "'", "''") & "' where ID = " & recordId & ""
        conn.ExecuteNonQuery(tableLookupTable)
        tableLookupTable = "Update at_CB set Nama = '" & Replace(Trim(txtName.Text), "'", "''") & "' where ID = " & recordId & ""
        conn.ExecuteNonQuery(tableLookupTable)
    End Sub

    ''' <summary>
    ''' Deletes the row from au_CB and at_CB by the ID in LabelID. btnDelete_Click calls it only
    ''' after a usage check in AT_Muat.
    ''' </summary>
    Public Sub DeleteRecord()
        tableLookupTable = "Delete From au_CB where ID = " & Val(LabelID.Text)
        conn.ExecuteNonQuery(tableLookupTable)
        tableLookupTable = "Delete From at_CB where ID = " & Val(LabelID.Text)
        conn.ExecuteNonQuery(tableLookupTable)
    End Sub

    ''' <summary>
    ''' Returns to browsing: reloads the grid, lets only Add, Cancel and Exit act, and refills the
    ''' parent lookup from au_CB names. It sets the prefix but does not change Status.
    ''' </summary>
    Public Sub Reset()
        prefix = "KC"
        VResetGrid()
        btnAdd.Enabled = True
        btnEdit.Enabled = False
        btnOK.Enabled = False
        btnDelete.Enabled = False
        btnCANCEL.Enabled = True
        btnExit.Enabled = True
        _dataGrid.Enabled = True
        GroupBox1.Enabled = False
        LookUp(LookUpEditParent, "SELECT Nama AS Name FROM au_CB", "Nama")
    End Sub

    ''' <summary>
    ''' Enters add mode. LoadSourceGrid generates the next code before focus moves, and Status
    ''' becomes 1, so btnOK then routes to SaveAdd and CheckRecordExist checks the whole branch.
    ''' </summary>
    Public Sub EnableEntry()
        GroupBox1.Enabled = True
        _dataGrid.Enabled = False
        btnAdd.Enabled = False
        btnEdit.Enabled = False
        btnOK.Enabled = True
        btnDelete.Enabled = False
        btnCANCEL.Enabled = True
        btnExit.Enabled = True
        LoadSourceGrid()
        txtName.Focus()
        ' ItemIndex is zero-based, so this preselects the second entry of the parent list.
        LookUpEditParent.ItemIndex = 1
        Status = 1
    End Sub

    ''' <summary>
    ''' Enters edit mode on the fields LoadSource filled, and keeps the trimmed code in Code. Status
    ''' 0 makes btnOK call SaveEdit and makes the duplicate check exclude the current ID.
    ''' </summary>
    Public Sub EditState()
        GroupBox1.Enabled = True
        _dataGrid.Enabled = False
        btnAdd.Enabled = False
        btnEdit.Enabled = False
        btnOK.Enabled = True
        btnDelete.Enabled = False
        btnCANCEL.Enabled = True
        btnExit.Enabled = True
        Status = 0
        Code = Trim(txtCode.Text)
        txtName.Focus()
    End Sub

    ''' <summary>
    ''' Runs after a save: reloads the grid so the change shows, clears the inputs and returns
    ''' Status to -1 so that Exit closes without asking.
    ''' </summary>
    Public Sub SaveState()
        VResetGrid()
        GroupBox1.Enabled = False
        _dataGrid.Enabled = True
        btnAdd.Enabled = True
        btnEdit.Enabled = False
        btnOK.Enabled = False
        btnDelete.Enabled = False
        btnCANCEL.Enabled = True
        btnExit.Enabled = True
        btnAdd.Focus()
        txtCode.Clear()
        txtName.Clear()
        LookUpEditParent.EditValue = ""
        Status = -1
    End Sub

    ''' <summary>
    ''' Matches SaveState step for step, and runs after a confirmed delete.
    ''' </summary>
    Public Sub DeleteState()
        VResetGrid()
        GroupBox1.Enabled = False
        _dataGrid.Enabled = True
        btnAdd.Enabled = True
        btnEdit.Enabled = False
        btnOK.Enabled = False
        btnDelete.Enabled = False
        btnCANCEL.Enabled = True
        btnExit.Enabled = True
        btnAdd.Focus()
        txtCode.Clear()
        txtName.Clear()
        LookUpEditParent.EditValue = ""
        Status = -1
    End Sub

    ''' <summary>
    ''' Unlike SaveState, it leaves the grid as it is, with no reload, and also disables Cancel
    ''' until a row is picked again.
    ''' </summary>
    Sub CancelState()
        GroupBox1.Enabled = False
        _dataGrid.Enabled = True
        btnAdd.Enabled = True
        btnAdd.Focus()
        btnEdit.Enabled = False
        btnOK.Enabled = False
        btnDelete.Enabled = False
        btnCANCEL.Enabled = False
        btnExit.Enabled = True
        Status = -1
        txtCode.Clear()
        txtName.Clear()

        LookUpEditParent.EditValue = ""
    End Sub

    ''' <summary>
    ''' Closes at once when browsing; in add or edit mode it asks first. StartInAddMode is turned
    ''' off after either answer, so the next load opens in browse mode even when the user chose to
    ''' stay.
    ''' </summary>
    Public Sub ExitForm()
        If Status = -1 Then
            Me.Close()
        ElseIf MsgBox("Data belum disimpan. Keluar?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
        AppSettings.StartInAddMode = False
    End Sub

    ''' <summary>
    ''' Copies the focused row into the inputs. The guard skips negative row handles, which in the
    ''' DevExpress grid are non-data rows such as group rows.
    ''' </summary>
    Public Sub LoadSource()
        If GridView1.FocusedRowHandle >= 0 AndAlso GridView1.SelectedRowsCount > 0 Then
            LabelID.Text = GridView1.GetFocusedRowCellValue("ID")
            Label4.Text = GridView1.GetFocusedRowCellValue("Urut")
            txtCode.Text = GridView1.GetFocusedRowCellValue("Kode")
            txtName.Text = GridView1.GetFocusedRowCellValue("Nama")
            LookUpEditParent.Text = GridView1.GetFocusedRowCellValue("Parent")
        End If
    End Sub

    ''' <summary>
    ''' Gets the next number from ATUDGetAutoCode for au_CB and the branch, then pads it with zeros
    ''' to five digits. For example, "37" gives 5 - 2 = 3 zeros and the code "KC00037". A number
    ''' longer than five characters makes the StrDup count negative, and StrDup throws an exception
    ''' for that.
    ''' </summary>
    Sub LoadSourceGrid()
        Label4.Text = conn.byob("exec ATUDGetAutoCode 'Kode', 'au_CB', " & AppSettings.BranchNo)
        txtCode.Text = prefix & StrDup(5 - Trim(Label4.Text).Length, "0") & Trim(Label4.Text)
    End Sub

    ''' <summary>
    ''' Returns True when another row in this branch already has the typed code. The result is found
    ''' by comparing the code with the Kode that comes back from the query. btnOK rejects a blank
    ''' code before calling this, which matters because VB treats Nothing and "" as equal in string
    ''' comparison.
    ''' </summary>
    Function CheckRecordExist() As Boolean
        ' For this one branch-name setting the duplicate check is skipped entirely and saving
        ' always goes ahead.
        If AppSettings.bwbg = "Sungai Penuh" Then
            Return False
        End If

        ' In add mode any matching row counts as a duplicate; otherwise the query below excludes
        ' the row being edited by its ID.
        If Status = 1 Then
            ID = conn.byob("select Kode from au_CB where CB = '" & AppSettings.BranchNo & "' and Kode = '" & Replace(Trim(txtCode.Text), "'", "''") & "'")
            If Trim(txtCode.Text) = ID Then
                Return True
            Else
                Return False
            End If
        End If

        ID = conn.byob("select Kode from au_CB where CB = '" & AppSettings.BranchNo & "' and ID <> " & Val(LabelID.Text) & " and Kode = '" & Replace(Trim(txtCode.Text), "'", "''") & "'")
        If Trim(txtCode.Text) = ID Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Role index 0 skips the HasAccess check, but the CanAdd check below still applies.
        ' Because And does not short-circuit, HasAccess is evaluated either way.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("Update Kabupaten") Then
            MsgBox("Anda tidak berhak akses.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanAdd("Update Kabupaten") Then
            MsgBox("Anda tidak berhak Tambah.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Call EnableEntry()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("Update Kabupaten") Then
            MsgBox("Anda tidak berhak akses.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("Update Kabupaten") Then
            MsgBox("Anda tidak berhak Update.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Call EditState()
    End Sub

    ''' <summary>
    ''' The order of steps matters: blank checks, then the duplicate check, then the save chosen by
    ''' Status, then SaveState reloads the grid and resets Status to -1.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Trim(txtCode.Text) = "" Then
            MsgBox("Kode harus diisi.", MsgBoxStyle.Information)
            txtCode.Focus()
            Exit Sub
        End If
        If Trim(txtName.Text) = "" Then
            MsgBox("Nama harus Diisi.", MsgBoxStyle.Information)
            txtName.Focus()
            Exit Sub
        End If

        If CheckRecordExist() Then
            MsgBox("Sudah Ada", MsgBoxStyle.Critical)
            txtCode.Focus()
            Exit Sub
        End If
        If Status = 1 Then
            SaveAdd()
        Else
            SaveEdit()
        End If
        Call SaveState()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("Update Kabupaten") Then
            MsgBox("Anda tidak berhak akses.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanDelete("Update Kabupaten") Then
            MsgBox("Anda tidak berhak Hapus.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Yakin data akan dihapus?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' A branch that AT_Muat references as either CabangID or CabangTujuanID is kept, and
            ' the delete stops before any row is removed.
            tableLookupTable = "select count(*) from AT_Muat where CabangID = " & Val(LabelID.Text) & " or CabangTujuanID = " & Val(LabelID.Text) & ""
            If conn.byob(tableLookupTable) > 0 Then
                MsgBox("Data sudah dipakai, tidak bisa dihapus.", MsgBoxStyle.Information)
                Exit Sub
            End If
            DeleteRecord()
            DeleteState()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Call CancelState()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Call ExitForm()
    End Sub

    ''' <summary>
    ''' A click on a row loads it and enables Edit and Delete while disabling Add and OK. Browsing
    ''' with the keyboard does the same through KeyUp.
    ''' </summary>
    Private Sub GridView1_Click(sender As Object, e As EventArgs) Handles GridView1.Click
        If GridView1.GetSelectedRows.Length = 0 Then
            Exit Sub
        End If
        Me.LoadSource()
        Me.btnCANCEL.Enabled = True
        Me.btnEdit.Enabled = True
        Me.btnDelete.Enabled = True
        Me.btnOK.Enabled = False
        Me.btnAdd.Enabled = False
    End Sub

    ''' <summary>
    ''' The row loads before the permission checks, so the fields show it even when editing is
    ''' refused.
    ''' </summary>
    Private Sub GridView1_DoubleClick(sender As Object, e As EventArgs) Handles GridView1.DoubleClick
        If GridView1.GetSelectedRows.Length = 0 Then
            Exit Sub
        End If
        Me.LoadSource()
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("Update Kabupaten") Then
            MsgBox("Anda tidak berhak akses.", MsgBoxStyle.Information)
        ElseIf Not AppSettings.CanEdit("Update Kabupaten") Then
            MsgBox("Anda tidak berhak Update.", MsgBoxStyle.Information)
        Else
            Call EditState()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every key release, so moving through rows with the arrow keys keeps the inputs in
    ''' step with the focused row.
    ''' </summary>
    Private Sub GridView1_KeyUp(sender As Object, e As KeyEventArgs) Handles GridView1.KeyUp
        If GridView1.GetSelectedRows.Length = 0 Then
            Exit Sub
        End If
        Me.LoadSource()
        Me.btnCANCEL.Enabled = True
        Me.btnEdit.Enabled = True
        Me.btnDelete.Enabled = True
        Me.btnOK.Enabled = False
        Me.btnAdd.Enabled = False
    End Sub

    Private Sub txtCode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCode.KeyPress
        ' Chr(13) is Enter; focus moves on only when a code has been typed.
        If e.KeyChar = Chr(13) Then
            If Trim(txtCode.Text) <> "" Then txtName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Also attached to the parent lookup, yet it always tests txtName, so Enter there moves to OK
    ''' only when a name is present.
    ''' </summary>
    Private Sub txtName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtName.KeyPress, LookUpEditParent.KeyPress
        If e.KeyChar = Chr(13) Then
            If Trim(txtName.Text) <> "" Then btnOK.Focus()
        End If
    End Sub

    Private Sub txtName_Enter(sender As Object, e As EventArgs) Handles txtName.Enter, txtCode.Enter
        ' sender is an Object, so BackColor is resolved late at runtime; both text boxes share
        ' this handler and the Leave handler below.
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub txtName_Leave(sender As Object, e As EventArgs) Handles txtName.Leave, txtCode.Leave
        sender.BackColor = Color.White
    End Sub

    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        ' F1 shows the Nama of the focused row in a message box.
        If e.KeyCode = Keys.F1 Then
            MsgBox(GridView1.GetFocusedRowCellValue("Nama"), MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Opens the parent list as soon as the lookup gets focus, including by Tab.
    ''' </summary>
    Private Sub cmbsf(sender As Object, e As EventArgs) Handles LookUpEditParent.Enter
        LookUpEditParent.ShowPopup()
    End Sub

    Private Sub cmdcopy(sender As Object, e As EventArgs) Handles CopyStripMenuItem.Click
        ' Uses the same layout key as VResetGrid, so the grid menu and the layout loaded on each
        ' reload refer to one stored layout.
        AppSettings.ShowGridMenu(GridView1, "appXMTMTugu", Me)
    End Sub

End Class

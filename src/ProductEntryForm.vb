' Manages a list of master records in a DevExpress grid, with an input panel for adding, editing
' and deleting them, plus Excel import and export. LoadRecords fills the shared dataset from
' ViewBarang and binds it to the grid. Selecting a row copies its cells into the input controls
' through LoadSelectedRow. The save handler then calls an insert or update stored procedure,
' depending on the mode flag Kd, and FinishSave reloads the grid. Every database call goes through
' the one clscn object, and a stored procedure is always built in the order BeginCommand,
' AddParameter for each parameter, then ExecuteCommand. The shared AppSettings flag
' OpenedFromLookup decides whether the form opens straight into add mode and whether it closes
' itself after the first insert.
Imports DevExpress.XtraPrinting

Partial Public Class ProductEntryForm

    ''' <summary>
    ''' Grid data source. LoadRecords clears and refills this dataset, so the grid's DefaultView
    ''' always shows the latest query. ImportDialog_FileOk declares its own local ds and leaves this
    ''' one untouched.
    ''' </summary>
    Private ds As New DataSet
    Private ds2 As New DataSet
    ''' <summary>
    ''' Single data-access object shared by every method. Building a stored-procedure call is
    ''' stateful, so one BeginCommand/AddParameter/ExecuteCommand sequence must finish before
    ''' another begins.
    ''' </summary>
    Private clscn As New DataAccess3
    ''' <summary>
    ''' Holds the statement built last. Each method overwrites it before use, so no value carries
    ''' over between calls.
    ''' </summary>
    Private sql As String

    ''' <summary>
    ''' Mode flag. BeginAddMode sets it to 1, BeginEditMode sets it to 0, and the finish and cancel
    ''' paths reset it to -1. SaveButton_Click inserts only when it is 1 and updates otherwise.
    ''' ConfirmAndClose closes without asking only when it is -1.
    ''' </summary>
    Private Kd As Integer = -1
    Private Kolom As String
    Private Kondisi As String
    Private proses As Boolean = False
    Private obj As String = ""

    ''' <summary>
    ''' Hides the grid columns meant for internal use and renames two captions. It must run after
    ''' LoadRecords has bound the data source, because the columns are looked up by field name and
    ''' each name here must exist in ViewBarang.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        Me.GridView1.Columns.Item("Tgl Selesai").Visible = False
        Me.GridView1.Columns.Item("IdUser").Visible = False
        Me.GridView1.Columns.Item("StaRecord").Visible = False
        Me.GridView1.Columns.Item("Kode").Caption = "Kode Barang"
        Me.GridView1.Columns.Item("IdJenis").Visible = False
        Me.GridView1.Columns.Item("TglTrans").Visible = False
        Me.GridView1.Columns.Item("Nama").Caption = "Nama Barang"
        Me.GridView1.Columns.Item("SubKode").Visible = False
        Me.GridView1.Columns.Item("JenisJalan").Visible = False
        Me.GridView1.Columns.Item("Kolom1").Visible = False
        Me.GridView1.Columns.Item("Kolom2").Visible = False
        Me.GridView1.Columns.Item("Kolom3").Visible = False
        Me.GridView1.Columns.Item("Kolom4").Visible = False
        Me.GridView1.Columns.Item("Kolom5").Visible = False
        Me.GridView1.Columns.Item("Kolom6").Visible = False
        Me.GridView1.Columns.Item("Kolom7").Visible = False
        Me.GridView1.Columns.Item("Kolom8").Visible = False
        Me.GridView1.Columns.Item("Kolom9").Visible = False
        Me.GridView1.Columns.Item("Kolom10").Visible = False
        Me.GridView1.Columns.Item("Kolom11").Visible = False
        Me.GridView1.Columns.Item("Kolom12").Visible = False
        Me.GridView1.Columns.Item("Kolom13").Visible = False
        Me.GridView1.Columns.Item("Kolom14").Visible = False
        Me.GridView1.Columns.Item("Kolom15").Visible = False
        Me.GridView1.Columns.Item("Kolom16").Visible = False
        Me.GridView1.Columns.Item("Kolom17").Visible = False
        Me.GridView1.Columns.Item("Kolom18").Visible = False
        Me.GridView1.Columns.Item("Kolom19").Visible = False
        Me.GridView1.Columns.Item("Kolom20").Visible = False
        Me.GridView1.Columns.Item("Kolom21").Visible = False
    End Sub

    ''' <summary>
    ''' The e argument is raw SQL appended after "WHERE 1 = 1", so it must be empty or begin with
    ''' AND. For example, e = " AND Grup = 'A'" for a branch user with BranchId 3 gives "... WHERE 1
    ''' = 1  AND Grup = 'A'  AND IdCabang = 3 ORDER BY Kode".
    ''' </summary>
    Public Sub LoadRecords(e As String)
        Dim filter As String = ""
        ' Only users of type "Cabang" are limited to their own BranchId. Every other user type
        ' sees rows from all branches.
        If AppSettings.UserType = "Cabang" Then
            filter = filter & " AND IdCabang = " & CStr(AppSettings.BranchId)
        End If
        ' Clears the old rows first, so the grid shows only the result of this query and not rows
        ' kept from the previous load.
        ds.Clear()
        ' The constant "1 = 1" condition lets both e and the branch filter start with AND,
        ' whichever of them is empty.
        sql = "SELECT * FROM ViewBarang WHERE 1 = 1 " & e & " " & filter & " ORDER BY Kode"
        clscn.FillDataSet(sql, ds)
        Me.DataGrid.DataSource = ds.Tables(0).DefaultView
        ' Auto width is switched off so that BestFitColumns can size each column to its content
        ' instead of squeezing all columns into the grid width.
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.BestFitColumns()
        ' Adds a row count under the Kode column. With 25 rows loaded it reads "Jumlah: 25".
        Me.GridView1.Columns.Item("Kode").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        Me.GridView1.Columns.Item("Kode").SummaryItem.DisplayFormat = "Jumlah: {0}"
    End Sub

    ''' <summary>
    ''' Adds a "Pilih" placeholder at index 0, then the second column (Item(1)) of each result row.
    ''' Items already in the combo are kept, so each call appends after them. An empty result leaves
    ''' just the placeholder.
    ''' </summary>
    Public Sub FillComboBox(e As ComboBox, query As String)
        Dim dsCombo As DataSet = New DataSet
        dsCombo.Clear()
        sql = query
        clscn.FillDataSet(sql, dsCombo)
        e.Items.Add("Pilih")
        For i As Integer = 0 To dsCombo.Tables(0).Rows.Count - 1
            e.Items.Add(dsCombo.Tables(0).Rows(i).Item(1))
        Next
        dsCombo.Dispose()
    End Sub

    ''' <summary>
    ''' Calls spInsertBarang with trimmed text from the input controls. The fixed values are Flag 0,
    ''' an empty UserName, empty Ekstra fields, null dates, IdJenis 11, Status "Harap Dipilih" and
    ''' Sumber "Input". Sumber marks where the row came from: UpdateRecord sends "Edit" and the
    ''' Excel import sends "Import".
    ''' </summary>
    Public Sub InsertRecord()
        clscn.BeginCommand("spInsertBarang", CommandKind.StoredProcedure)
        clscn.AddParameter("@Flag", SqlDataType.int, 0, ParamDirection.Input, True)
        clscn.AddParameter("@UserName", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Kode", SqlDataType.varchar, Trim(Me.CodeBox.Text), ParamDirection.Input, True)
        clscn.AddParameter("@IdJenis", SqlDataType.int, 11, ParamDirection.Input, True)
        clscn.AddParameter("@Nama", SqlDataType.varchar, Trim(Me.NameBox.Text), ParamDirection.Input, True)
        clscn.AddParameter("@Keterangan", SqlDataType.varchar, Trim(Me.DescriptionBox.Text), ParamDirection.Input, True)
        clscn.AddParameter("@Grup", SqlDataType.varchar, Trim(Me.GroupCombo.Text), ParamDirection.Input, True)
        clscn.AddParameter("@SubKode", SqlDataType.varchar, Trim(Me.SubcodeBox.Text), ParamDirection.Input, True)
        clscn.AddParameter("@Kota", SqlDataType.varchar, Trim(Me.LevelOneCombo.Text), ParamDirection.Input, True)
        clscn.AddParameter("@JenisJalan", SqlDataType.varchar, Trim(Me.LevelTwoCombo.Text), ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra1", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@NPWP", SqlDataType.varchar, Trim(Me.TaxIdBox.Text), ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra2", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Kontak", SqlDataType.varchar, Trim(Me.ContactBox.Text), ParamDirection.Input, True)
        clscn.AddParameter("@TglMulai", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        clscn.AddParameter("@TglAkhir", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        clscn.AddParameter("@Status", SqlDataType.varchar, "Harap Dipilih", ParamDirection.Input, True)
        clscn.AddParameter("@NoRegistrasi", SqlDataType.varchar, Trim(Me.RegistrationBox.Text), ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra3", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra4", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra5", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra6", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra7", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra8", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra9", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Catatan", SqlDataType.varchar, Trim(Me.NotesBox.Text), ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra10", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra11", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra12", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Sumber", SqlDataType.varchar, "Input", ParamDirection.Input, True)
        clscn.AddParameter("@NamaDepan", SqlDataType.varchar, Trim(Me.FirstNameBox.Text), ParamDirection.Input, True)
        clscn.AddParameter("@NamaBelakang", SqlDataType.varchar, Trim(Me.SurnameBox.Text), ParamDirection.Input, True)
        ' StatusCombo text goes to @JenisStatus untrimmed. @Status always receives the fixed text
        ' above.
        clscn.AddParameter("@JenisStatus", SqlDataType.varchar, Me.StatusCombo.Text, ParamDirection.Input, True)
        clscn.AddParameter("@Urutan", SqlDataType.int, 0, ParamDirection.Input, True)
        clscn.AddParameter("@IsDeleted", SqlDataType.Bit, False, ParamDirection.Input, True)
        clscn.AddParameter("@BranchId", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        clscn.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Deletes the MsBarang rows whose Kode and Nama both match. Single quotes are doubled so that
    ''' a value such as O'Neil becomes O''Neil inside the SQL literal. Lookup_KeyDown calls this
    ''' with the control's Tag as e and its text as value.
    ''' </summary>
    Public Sub DeleteRecord(e As String, value As String)
        sql = "DELETE FROM MsBarang WHERE Kode = '" & Replace(e, "'", "''") & "' AND Nama = '" & Replace(value, "'", "''") & "'"
        clscn.ExecuteNonQuery(sql)
    End Sub

    Public Sub UpdateRecord()
        clscn.BeginCommand("spUpdateBarang", CommandKind.StoredProcedure)
        clscn.AddParameter("@Flag", SqlDataType.int, 0, ParamDirection.Input, True)
        clscn.AddParameter("@UserName", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Kode", SqlDataType.varchar, Trim(Me.CodeBox.Text), ParamDirection.Input, True)
        clscn.AddParameter("@IdJenis", SqlDataType.int, 11, ParamDirection.Input, True)
        clscn.AddParameter("@Nama", SqlDataType.varchar, Trim(Me.NameBox.Text), ParamDirection.Input, True)
        clscn.AddParameter("@Keterangan", SqlDataType.varchar, Trim(Me.DescriptionBox.Text), ParamDirection.Input, True)
        clscn.AddParameter("@Grup", SqlDataType.varchar, Trim(Me.GroupCombo.Text), ParamDirection.Input, True)
        clscn.AddParameter("@SubKode", SqlDataType.varchar, Trim(Me.SubcodeBox.Text), ParamDirection.Input, True)
        clscn.AddParameter("@Kota", SqlDataType.varchar, Trim(Me.LevelOneCombo.Text), ParamDirection.Input, True)
        clscn.AddParameter("@JenisJalan", SqlDataType.varchar, Trim(Me.LevelTwoCombo.Text), ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra1", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@NPWP", SqlDataType.varchar, Trim(Me.TaxIdBox.Text), ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra2", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Kontak", SqlDataType.varchar, Trim(Me.ContactBox.Text), ParamDirection.Input, True)
        clscn.AddParameter("@TglMulai", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        clscn.AddParameter("@TglAkhir", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        clscn.AddParameter("@Status", SqlDataType.varchar, "Harap Dipilih", ParamDirection.Input, True)
        clscn.AddParameter("@NoRegistrasi", SqlDataType.varchar, Trim(Me.RegistrationBox.Text), ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra3", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra4", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra5", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra6", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra7", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra8", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra9", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Catatan", SqlDataType.varchar, Trim(Me.NotesBox.Text), ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra10", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra11", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Ekstra12", SqlDataType.varchar, "", ParamDirection.Input, True)
        clscn.AddParameter("@Sumber", SqlDataType.varchar, "Edit", ParamDirection.Input, True)
        clscn.AddParameter("@NamaDepan", SqlDataType.varchar, Trim(Me.FirstNameBox.Text), ParamDirection.Input, True)
        clscn.AddParameter("@NamaBelakang", SqlDataType.varchar, Trim(Me.SurnameBox.Text), ParamDirection.Input, True)
        clscn.AddParameter("@JenisStatus", SqlDataType.varchar, Me.StatusCombo.Text, ParamDirection.Input, True)
        clscn.AddParameter("@Urutan", SqlDataType.int, 0, ParamDirection.Input, True)
        clscn.AddParameter("@BranchId", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        clscn.AddParameter("@IsDeleted", SqlDataType.Bit, False, ParamDirection.Input, True)
        ' Val reads the leading number of the label. "12" gives 12, "12abc" gives 12, and empty
        ' text gives 0.
        clscn.AddParameter("@Id", SqlDataType.int, Val(Me.CountLabel.Text), ParamDirection.Input, True)
        clscn.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Deletes the MsBarang row whose Id is in CountLabel. UpdateButton_Click calls it only after
    ''' the permission, usage and confirmation checks. An empty label gives Val 0, so the statement
    ''' targets Id = 0.
    ''' </summary>
    Public Sub ApplyRecordCount()
        sql = "DELETE FROM MsBarang WHERE Id = " & Val(Me.CountLabel.Text)
        clscn.ExecuteNonQuery(sql)
    End Sub

    ''' <summary>
    ''' Puts the form into its idle state. The grid is reloaded with the default filter, the input
    ''' panel is locked, and only Add, New and Close stay enabled. The saved "LayoutBarang" layout
    ''' is applied last, so it overrides the column settings made just before it.
    ''' </summary>
    Public Sub ResetFormState()
        obj = "Barang"
        Call LoadRecords(AppSettings.DefaultFilter)
        Call ConfigureGridColumns()
        Me.AddButton.Enabled = True
        Me.EditButton.Enabled = False
        Me.SaveButton.Enabled = False
        Me.UpdateButton.Enabled = False
        Me.NewButton.Enabled = True
        Me.CloseButton.Enabled = True
        Me.DataGrid.Enabled = True
        Me.InputGroup.Enabled = False
        AppSettings.LoadGridLayout(Me.GridView1, "LayoutBarang")
    End Sub

    ''' <summary>
    ''' Unlocks the input panel and locks the grid for a new record. LevelOneCombo is set before
    ''' SetDefaultStatus runs, because that method compares against LevelOneCombo's text. Kd = 1
    ''' makes the save handler insert.
    ''' </summary>
    Public Sub BeginAddMode()
        Me.InputGroup.Enabled = True
        Me.DataGrid.Enabled = False
        Me.AddButton.Enabled = False
        Me.EditButton.Enabled = False
        Me.SaveButton.Enabled = True
        Me.UpdateButton.Enabled = False
        Me.NewButton.Enabled = True
        Me.CloseButton.Enabled = True
        Me.CodeBox.Focus()
        Me.LevelTwoCombo.Text = AppSettings.DefaultLevelTwo
        Me.LevelOneCombo.Text = AppSettings.DefaultLevelOne
        Call SetDefaultStatus()
        Kd = 1
    End Sub

    ''' <summary>
    ''' Uses the same button state as add mode, but keeps the field values LoadSelectedRow copied
    ''' from the grid. Kd = 0 makes the save handler update the row whose Id is in CountLabel.
    ''' </summary>
    Public Sub BeginEditMode()
        Me.InputGroup.Enabled = True
        Me.DataGrid.Enabled = False
        Me.AddButton.Enabled = False
        Me.EditButton.Enabled = False
        Me.SaveButton.Enabled = True
        Me.UpdateButton.Enabled = False
        Me.NewButton.Enabled = True
        Me.CloseButton.Enabled = True
        Kd = 0
        Me.CodeBox.Focus()
    End Sub

    ''' <summary>
    ''' Runs after a save. It reloads the grid, returns to the idle button state, and clears the
    ''' text fields, while GroupCombo and the two level combos keep their values. Setting
    ''' StatusCombo.SelectedIndex to 0 needs at least one item in that list. Kd = -1 lets the form
    ''' close without a prompt.
    ''' </summary>
    Public Sub FinishSave()
        Call LoadRecords(AppSettings.DefaultFilter)
        Me.InputGroup.Enabled = False
        Me.DataGrid.Enabled = True
        Me.AddButton.Enabled = True
        Me.EditButton.Enabled = False
        Me.SaveButton.Enabled = False
        Me.UpdateButton.Enabled = False
        Me.NewButton.Enabled = True
        Me.CloseButton.Enabled = True
        Me.AddButton.Focus()
        Me.CodeBox.Clear()
        Me.NameBox.Clear()
        Me.DescriptionBox.Clear()
        Me.SubcodeBox.Clear()
        Me.FirstNameBox.Clear()
        Me.SurnameBox.Clear()
        Me.StatusCombo.SelectedIndex = 0
        Me.TaxIdBox.Clear()
        Me.ContactBox.Clear()
        Me.RegistrationBox.Clear()
        Me.NotesBox.Clear()
        Kd = -1
    End Sub

    ''' <summary>
    ''' Same steps as FinishSave. UpdateButton_Click calls it after a deletion, so the deleted row
    ''' disappears from the reloaded grid.
    ''' </summary>
    Public Sub FinishUpdate()
        Call LoadRecords(AppSettings.DefaultFilter)
        Me.InputGroup.Enabled = False
        Me.DataGrid.Enabled = True
        Me.AddButton.Enabled = True
        Me.EditButton.Enabled = False
        Me.SaveButton.Enabled = False
        Me.UpdateButton.Enabled = False
        Me.NewButton.Enabled = True
        Me.CloseButton.Enabled = True
        Me.AddButton.Focus()
        Me.CodeBox.Clear()
        Me.NameBox.Clear()
        Me.DescriptionBox.Clear()
        Me.SubcodeBox.Clear()
        Me.FirstNameBox.Clear()
        Me.SurnameBox.Clear()
        Me.StatusCombo.SelectedIndex = 0
        Me.TaxIdBox.Clear()
        Me.ContactBox.Clear()
        Me.RegistrationBox.Clear()
        Me.NotesBox.Clear()
        Kd = -1
    End Sub

    ''' <summary>
    ''' Drops the current entry without touching the database or reloading the grid. Unlike the
    ''' finish methods, it leaves the New button disabled.
    ''' </summary>
    Public Sub PrepareNewRecord()
        Me.InputGroup.Enabled = False
        Me.DataGrid.Enabled = True
        Me.AddButton.Enabled = True
        Me.AddButton.Focus()
        Me.EditButton.Enabled = False
        Me.SaveButton.Enabled = False
        Me.UpdateButton.Enabled = False
        Me.NewButton.Enabled = False
        Me.CloseButton.Enabled = True
        Kd = -1
        Me.CodeBox.Clear()
        Me.NameBox.Clear()
        Me.DescriptionBox.Clear()
        Me.SubcodeBox.Clear()
        Me.FirstNameBox.Clear()
        Me.SurnameBox.Clear()
        Me.StatusCombo.SelectedIndex = 0
        Me.TaxIdBox.Clear()
        Me.ContactBox.Clear()
        Me.RegistrationBox.Clear()
        Me.NotesBox.Clear()
    End Sub

    ''' <summary>
    ''' Closes at once when no add or edit is pending (Kd = -1). Otherwise it asks first, and
    ''' answering No keeps the form open. OpenedFromLookup is reset in both cases, including when
    ''' the user chose to stay.
    ''' </summary>
    Public Sub ConfirmAndClose()
        If Kd = -1 Then
            Me.Close()
        ElseIf MsgBox("Data belum disimpan, yakin akan keluar?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
        AppSettings.OpenedFromLookup = False
    End Sub

    ''' <summary>
    ''' Copies the focused row's cells into the input controls. The check for a handle of 0 or more
    ''' skips group rows and other special rows, which DevExpress gives negative handles. CStr of a
    ''' DBNull cell raises InvalidCastException, so every copied column needs a value.
    ''' </summary>
    Public Sub LoadSelectedRow()
        If Me.GridView1.FocusedRowHandle >= 0 AndAlso Me.GridView1.SelectedRowsCount > 0 Then
            ' The Id is kept in CountLabel because UpdateRecord, ApplyRecordCount and the usage
            ' checks before deletion all read it from there.
            Me.CountLabel.Text = CStr(Me.GridView1.GetFocusedRowCellValue("Id"))
            Me.CodeBox.Text = CStr(Me.GridView1.GetFocusedRowCellValue("Kode"))
            Me.NameBox.Text = CStr(Me.GridView1.GetFocusedRowCellValue("Nama"))
            Me.DescriptionBox.Text = CStr(Me.GridView1.GetFocusedRowCellValue("Keterangan"))
            Me.GroupCombo.Text = CStr(Me.GridView1.GetFocusedRowCellValue("Grup"))
            Me.SubcodeBox.Text = CStr(Me.GridView1.GetFocusedRowCellValue("SubKode"))
            Me.LevelOneCombo.Text = CStr(Me.GridView1.GetFocusedRowCellValue("Kota"))
            Me.FirstNameBox.Text = CStr(Me.GridView1.GetFocusedRowCellValue("NamaDepan"))
            Me.LevelTwoCombo.Text = CStr(Me.GridView1.GetFocusedRowCellValue("JenisJalan"))
            Me.SurnameBox.Text = CStr(Me.GridView1.GetFocusedRowCellValue("NamaBelakang"))
            Me.StatusCombo.Text = CStr(Me.GridView1.GetFocusedRowCellValue("Status"))
            Me.TaxIdBox.Text = CStr(Me.GridView1.GetFocusedRowCellValue("NPWP"))
            Me.RegistrationBox.Text = CStr(Me.GridView1.GetFocusedRowCellValue("NoRegistrasi"))
            Me.NotesBox.Text = CStr(Me.GridView1.GetFocusedRowCellValue("Catatan"))
        End If
    End Sub

    ''' <summary>
    ''' Compares LevelOneCombo's text with AppSettings.DefaultLevelOne, ignoring case. "abc" against
    ''' "ABC" sets the status to "1"; any other text sets "2". StatusValidating runs this again, so
    ''' a status chosen by hand is replaced whenever StatusCombo validates.
    ''' </summary>
    Public Sub SetDefaultStatus()
        If UCase(AppSettings.DefaultLevelOne) = UCase(Me.LevelOneCombo.Text) Then
            Me.StatusCombo.Text = "1"
            Exit Sub
        End If
        Me.StatusCombo.Text = "2"
    End Sub

    ''' <summary>
    ''' Binds the combo to the query result. Column 0 becomes ValueMember and column 1 becomes
    ''' DisplayMember. For the GroupCombo query in the Load handler, ProvID is the value and Prov is
    ''' the text shown. Rebinding replaces the combo's previous list instead of appending to it.
    ''' </summary>
    Public Sub FillLookup(e As ComboBox, query As String)
        Dim dsLookup As DataSet = New DataSet
        dsLookup.Clear()
        sql = query
        clscn.FillDataSet(sql, dsLookup)
        e.DataSource = dsLookup.Tables(0).DefaultView
        e.ValueMember = dsLookup.Tables(0).Columns(0).ToString()
        e.DisplayMember = dsLookup.Tables(0).Columns(1).ToString()
        dsLookup.Dispose()
    End Sub

    ''' <summary>
    ''' GroupCombo is filled first, so that the province copied in the lookup path matches an item
    ''' in the list. The form opens straight into add mode when OpenedFromLookup is set, and in the
    ''' idle state otherwise.
    ''' </summary>
    Private Sub ProductEntryForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call FillLookup(Me.GroupCombo, "SELECT ProvID, Prov FROM ListProvinsi")
        If AppSettings.OpenedFromLookup = True Then
            Call ResetFormState()
            Call BeginAddMode()
            ' Only when LookupSource is "1" is the province copied from GroupListForm's lookup
            ' control, and focus moves on to TaxIdBox.
            If AppSettings.LookupSource = "1" Then
                Me.GroupCombo.Text = CStr(My.Forms.GroupListForm.GroupLookUp.GetColumnValue("Provinsi"))
                Me.TaxIdBox.Focus()
            End If
        Else
            Call ResetFormState()
        End If
        ' "BESAR" forces CodeBox to upper case and "KECIL" to lower case. Any other setting keeps
        ' the control's current casing. UCase makes the setting itself case-insensitive.
        Select Case UCase(AppSettings.TextCasing)
            Case "BESAR"
                Me.CodeBox.CharacterCasing = CharacterCasing.Upper
            Case "KECIL"
                Me.CodeBox.CharacterCasing = CharacterCasing.Lower
        End Select
    End Sub

    ''' <summary>
    ''' Two gates must pass before add mode. The role check applies only when the selected role
    ''' index is not 0. VB's And does not short-circuit, so HasRoleAccess is still called when the
    ''' index is 0. The AllowAdd check then applies to every role.
    ''' </summary>
    Private Sub AddButton_Click(sender As Object, e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And AppSettings.HasRoleAccess("tambah") = False Then
            MsgBox("Anda tidak punya akses menambah Pelanggan", MsgBoxStyle.Information)
            Exit Sub
        End If
        If AppSettings.AllowAdd("Tambah") = False Then
            MsgBox("Akun anda tidak diijinkan untuk mengakses menu ini", MsgBoxStyle.Information)
            Exit Sub
        End If
        Call BeginAddMode()
    End Sub

    ''' <summary>
    ''' Same two gates as AddButton_Click, with AllowEdit as the second check. On success the fields
    ''' already loaded from the selected row become editable.
    ''' </summary>
    Private Sub EditButton_Click(sender As Object, e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And AppSettings.HasRoleAccess("tambah") = False Then
            MsgBox("Anda tidak punya akses mengubah Pelanggan", MsgBoxStyle.Information)
            Exit Sub
        End If
        If AppSettings.AllowEdit("edit") = False Then
            MsgBox("Akun anda tidak diijinkan untuk mengakses menu ini", MsgBoxStyle.Information)
            Exit Sub
        End If
        Call BeginEditMode()
    End Sub

    ''' <summary>
    ''' Checks the fields in a fixed order, and the first failure shows its message and stops the
    ''' save. Nothing reaches the database until every check has passed.
    ''' </summary>
    Private Sub SaveButton_Click(sender As Object, e As EventArgs)
        If Trim(Me.CodeBox.Text) = "" Then
            MsgBox("Nomor pelanggan tidak boleh kosong", MsgBoxStyle.Information)
            Me.CodeBox.Focus()
            Exit Sub
        End If
        ' TaxIdBox may be empty or exactly 10 characters long. The length counts the untrimmed
        ' text, and VB compares the string form of that length with 10 as a number. "12345" has
        ' length 5 and is rejected, while " 123456789" with a leading space has length 10 and
        ' passes.
        If Trim(Me.TaxIdBox.Text) <> "" And Trim(Me.TaxIdBox.Text.Length) <> 10 Then
            MsgBox("Nomor Telepon tidak 10 Angka, jika tidak nyatakan tidak ada NoHP", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Each combo needs both non-blank text and a selected item. Text typed in that matches no
        ' list item leaves SelectedIndex at -1 and fails this check.
        If Me.GroupCombo.Text = "" Or Me.GroupCombo.SelectedIndex = -1 Then
            MsgBox("Nama Provinsi belum diisi", MsgBoxStyle.Information)
            Me.GroupCombo.Focus()
            Exit Sub
        End If
        If Trim(Me.LevelOneCombo.Text) = "" Or Me.LevelOneCombo.SelectedIndex = -1 Then
            MsgBox("Nama Kota belum dipilih", MsgBoxStyle.Information)
            Me.LevelOneCombo.Focus()
            Exit Sub
        End If
        If Trim(Me.LevelTwoCombo.Text) = "" Or Me.LevelTwoCombo.SelectedIndex = -1 Then
            MsgBox("Jenis Jalan belum dipilih", MsgBoxStyle.Information)
            Me.LevelTwoCombo.Focus()
            Exit Sub
        End If
        ' Kd = 1 (add mode) inserts. Any other value updates the row whose Id is in CountLabel.
        If Kd = 1 Then
            Call InsertRecord()
            ' When the form was opened from a lookup, one insert finishes its job. Kd is reset
            ' before ConfirmAndClose so that the form closes without the unsaved-data prompt, and
            ' FinishSave is skipped.
            If AppSettings.OpenedFromLookup = True Then
                AppSettings.OpenedFromLookup = False
                Kd = -1
                Call ConfirmAndClose()
                Exit Sub
            End If
        Else
            Call UpdateRecord()
        End If
        Call FinishSave()
    End Sub

    ''' <summary>
    ''' Deletes the selected record. The role gate runs first, then AllowDelete, then two usage
    ''' checks, then a Yes/No confirmation. Any failed step shows its message and stops before
    ''' anything is deleted.
    ''' </summary>
    Private Sub UpdateButton_Click(sender As Object, e As EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And AppSettings.HasRoleAccess("tambah") = False Then
            MsgBox("Anda tidak punya akses melihat Pelanggan", MsgBoxStyle.Information)
            Exit Sub
        End If
        If AppSettings.AllowDelete("edit") = False Then
            MsgBox("Akun anda tidak diijinkan untuk mengakses menu ini", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Refuses when any TrJual row with StaRecord = 1 references this Id. TrJual rows with
        ' another StaRecord value do not block the delete.
        sql = "SELECT COUNT(*) FROM TrJual WHERE IdBarang = " & Val(Me.CountLabel.Text) & " AND StaRecord = 1"
        If clscn.ExecuteScalar(sql) > 0 Then
            MsgBox("Data sudah digunakan di transaksi, tidak dapat dihapus", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' TrBeli is checked without a StaRecord condition, so any referencing row at all blocks
        ' the delete.
        sql = "SELECT COUNT(*) FROM TrBeli WHERE IdBarang = " & Val(Me.CountLabel.Text)
        If clscn.ExecuteScalar(sql) > 0 Then
            MsgBox("Data sudah digunakan di data lain, tidak dapat dihapus", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Yakin akan menghapus data ini?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Call ApplyRecordCount()
            Call FinishUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Cancels the current entry. See PrepareNewRecord for the state it leaves.
    ''' </summary>
    Private Sub NewButton_Click(sender As Object, e As EventArgs)
        Call PrepareNewRecord()
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs)
        Call ConfirmAndClose()
    End Sub

    ''' <summary>
    ''' Highlights whichever control has focus. The sender is accessed late-bound, so any control
    ''' with a BackColor property works here.
    ''' </summary>
    Private Sub TextBox_Enter(sender As Object, e As EventArgs)
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub TextBox_Leave(sender As Object, e As EventArgs)
        sender.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' When rows are selected, loads the focused row and switches to the row-selected state: Edit
    ''' and Update are enabled, and Add and Save are disabled.
    ''' </summary>
    Private Sub GridView1_Click(sender As Object, e As EventArgs)
        If Me.GridView1.GetSelectedRows.Length <> 0 Then
            Call LoadSelectedRow()
            Me.NewButton.Enabled = True
            Me.EditButton.Enabled = True
            Me.UpdateButton.Enabled = True
            Me.SaveButton.Enabled = False
            Me.AddButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The row is loaded before the permission checks, so a user who is refused still sees its
    ''' values in the fields. Edit mode starts only after both checks pass.
    ''' </summary>
    Private Sub GridView1_DoubleClick(sender As Object, e As EventArgs)
        If Me.GridView1.GetSelectedRows.Length <> 0 Then
            Call LoadSelectedRow()
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And AppSettings.HasRoleAccess("tambah") = False Then
                MsgBox("Anda tidak punya akses mengubah Pelanggan", MsgBoxStyle.Information)
                Exit Sub
            End If
            If AppSettings.AllowEdit("edit") = False Then
                MsgBox("Akun anda tidak diijinkan untuk mengakses menu ini", MsgBoxStyle.Information)
                Exit Sub
            End If
            Call BeginEditMode()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors GridView1_Click, so moving through the grid with the keyboard also loads the newly
    ''' focused row.
    ''' </summary>
    Private Sub GridView1_KeyUp(sender As Object, e As KeyEventArgs)
        If Me.GridView1.GetSelectedRows.Length <> 0 Then
            Call LoadSelectedRow()
            Me.NewButton.Enabled = True
            Me.EditButton.Enabled = True
            Me.UpdateButton.Enabled = True
            Me.SaveButton.Enabled = False
            Me.AddButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' ChrW(13) is Enter. It moves focus to the next control only when CodeBox holds non-blank
    ''' text, so an empty code keeps the focus where it is.
    ''' </summary>
    Private Sub CodeBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) AndAlso Trim(Me.CodeBox.Text) <> "" Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Enter advances only when the combo has a selected item and non-blank text. The sender is
    ''' late-bound, so it must expose SelectedIndex and Text.
    ''' </summary>
    Private Sub RequiredCombo_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) AndAlso Not (sender.SelectedIndex = -1 Or Trim(sender.Text) = "") Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub Field_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Enter advances only when the text is not empty. Text made only of spaces is replaced with
    ''' "-" first. In the condition below, And binds tighter than Or, so it accepts A-Z (65-90), a-z
    ''' (97-122) or 0-9 (48-57). Enter is none of these, so it never opens the lookup.
    ''' </summary>
    Private Sub Lookup_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) And sender.Text <> "" Then
            If Trim(sender.Text) = "" Then
                sender.Text = "-"
            End If
            SendKeys.Send("{Tab}")
        End If
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            ' The typed character is saved as the starting search text. Only LevelOneCombo then
            ' opens the lookup. A Tag of "Abc" produces "SELECT Kode, Nama FROM MsAbc ORDER BY
            ' Nama".
            AppSettings.SearchText = CStr(e.KeyChar)
            If sender.Equals(Me.LevelOneCombo) Then
                AppSettings.LookupQuery = CStr("SELECT Kode, Nama FROM Ms" & sender.Tag & " ORDER BY Nama")
                My.Forms.LookupForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter advances focus. Backspace (ChrW(8)) always passes. Any other key that IsNumericKey
    ''' rejects is replaced with the null character, so the control receives that instead of the
    ''' key.
    ''' </summary>
    Private Sub Numeric_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("{Tab}")
        End If
        If e.KeyChar <> ChrW(8) AndAlso AppSettings.IsNumericKey(Asc(e.KeyChar)) = False Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Opens the dropdown, then selects the first item when nothing is selected and the list has
    ''' items.
    ''' </summary>
    Private Sub StatusCombo_Enter(sender As Object, e As EventArgs)
        sender.DroppedDown = True
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' F1 opens the same lookup as Lookup_Click. F2 needs non-blank text. When RecordExists returns
    ''' False for the Tag and the text, DeleteRecord runs with the Tag as Kode and the text as Nama.
    ''' When it returns True, only a message is shown. Other keys are ignored.
    ''' </summary>
    Private Sub Lookup_KeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                AppSettings.LookupQuery = CStr("SELECT Kode, Nama FROM Ms" & sender.Tag & " ORDER BY Nama")
                My.Forms.LookupForm.ShowDialog()
                Exit Sub
            Case Keys.F2
                If Trim(sender.Text) = "" Then
                    MsgBox("Nomor Telepon tidak boleh kosong " & sender.Tag, MsgBoxStyle.Information)
                    Exit Sub
                End If
                If AppSettings.RecordExists(CStr(sender.Tag), Trim(CStr(sender.Text))) = False Then
                    Call DeleteRecord(CStr(sender.Tag), Trim(CStr(sender.Text)))
                    MsgBox(sender.Text & "Silahkan ubah nomor handphone apabila kurang tepat!", MsgBoxStyle.Information)
                    Exit Sub
                End If
                MsgBox(sender.Text & "Nomor Telepon Sudah digunakan", MsgBoxStyle.Information)
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Builds the lookup query from the control's Tag, as in Lookup_KeyPress, and shows LookupForm
    ''' modally.
    ''' </summary>
    Private Sub Lookup_Click(sender As Object, e As EventArgs)
        AppSettings.LookupQuery = CStr("SELECT Kode, Nama FROM Ms" & sender.Tag & " ORDER BY Nama")
        My.Forms.LookupForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Writes the grid view as shown to an .xlsx file in SingleFilePageByPage mode. Cancelling the
    ''' dialog writes nothing.
    ''' </summary>
    Private Sub ExportMenuItem_Click(sender As Object, e As EventArgs)
        Dim report As SaveFileDialog = New SaveFileDialog
        report.Filter = "Excel Files|*.xlsx"
        Dim expo As New XlsxExportOptions
        expo.ExportMode = XlsxExportMode.SingleFilePageByPage
        If report.ShowDialog() = DialogResult.OK Then
            Me.GridView1.ExportToXlsx(report.FileName, expo)
        End If
    End Sub

    ''' <summary>
    ''' Shows a notice, asks for confirmation, then opens the file dialog. The import itself happens
    ''' in ImportDialog_FileOk. Clearing FileName stops the previous choice from being offered
    ''' again.
    ''' </summary>
    Private Sub ImportMenuItem_Click(sender As Object, e As EventArgs)
        MsgBox("Fitur ini digunakan untuk mengeksport maksimal 10.000 data", MsgBoxStyle.Information)
        If MsgBox("Lanjutkan membuat report?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.ImportDialog.Filter = "Excel Files|*.xlsx"
            Me.ImportDialog.FileName = ""
            Me.ImportDialog.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Reads Sheet1 through the ACE OLEDB provider. HDR=YES makes the first sheet row the column
    ''' names. Columns are read by position up to index 35, so the sheet needs at least 36 columns.
    ''' Indices 4, 5, 18 and 31 are never read.
    ''' </summary>
    Private Sub ImportDialog_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs)
        ' This local dataset shadows the form-level ds, so the grid's data is not touched during
        ' the import.
        Dim ds As DataSet = New DataSet
        ds.Clear()
        clscn.FillFromExcel("SELECT * FROM [Sheet1$]", ds, "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Me.ImportDialog.FileName & ";Extended Properties=""Excel 12.0;HDR=YES""")

        ' Counters for the final message: baris counts inserts and baris2 counts updates.
        Dim baris As Integer = 0
        Dim baris2 As Integer = 0
        For j As Integer = 0 To ds.Tables(0).Rows.Count - 1
            For k As Integer = 0 To ds.Tables(0).Columns.Count - 1
                ' Empty cells arrive as DBNull. In text columns they are replaced by ""; typed
                ' columns keep DBNull, which the date checks below read as empty text.
                If IsDBNull(ds.Tables(0).Rows(j).Item(k)) = True AndAlso ds.Tables(0).Columns(k).DataType Is GetType(String) Then   'untuk mengecek datanya ada data kosong
                    ds.Tables(0).Rows(j).Item(k) = ""
                End If
            Next
        Next

        ' Column 0 decides what happens to each row. 0 inserts a new record, a positive value
        ' updates the record with that Id, and a negative value is skipped without counting. The
        ' comparison is late-bound, so column 0 must hold something convertible to a number.
        For a As Integer = 0 To ds.Tables(0).Rows.Count - 1
            Dim idValue As Object = ds.Tables(0).Rows(a).Item(0)
            If idValue = 0 Then
                ' The mapping matches InsertRecord, except that Flag and UserName come from the
                ' sheet and Sumber is "Import". IdJenis stays fixed at 11 and Status stays "Harap
                ' Dipilih".
                clscn.BeginCommand("spInsertBarang", CommandKind.StoredProcedure)
                clscn.AddParameter("@Flag", SqlDataType.int, ds.Tables(0).Rows(a).Item(1), ParamDirection.Input, True)
                clscn.AddParameter("@UserName", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(2), ParamDirection.Input, True)
                clscn.AddParameter("@Kode", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(3), ParamDirection.Input, True)
                clscn.AddParameter("@IdJenis", SqlDataType.int, 11, ParamDirection.Input, True)
                clscn.AddParameter("@Nama", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(6), ParamDirection.Input, True)
                clscn.AddParameter("@Keterangan", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(7), ParamDirection.Input, True)
                clscn.AddParameter("@Grup", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(8), ParamDirection.Input, True)
                clscn.AddParameter("@SubKode", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(9), ParamDirection.Input, True)
                clscn.AddParameter("@Kota", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(10), ParamDirection.Input, True)
                clscn.AddParameter("@JenisJalan", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(11), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra1", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(12), ParamDirection.Input, True)
                clscn.AddParameter("@NPWP", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(13), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra2", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(14), ParamDirection.Input, True)
                clscn.AddParameter("@Kontak", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(15), ParamDirection.Input, True)
                ' A non-empty date cell is passed through unchanged to the DateTime parameter.
                ' Empty text and DBNull both become a null date.
                If Convert.ToString(ds.Tables(0).Rows(a).Item(16)) = "" Then
                    clscn.AddParameter("@TglMulai", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    clscn.AddParameter("@TglMulai", SqlDataType.DateTime, ds.Tables(0).Rows(a).Item(16), ParamDirection.Input, True)
                End If
                If Convert.ToString(ds.Tables(0).Rows(a).Item(17)) = "" Then
                    clscn.AddParameter("@TglAkhir", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    clscn.AddParameter("@TglAkhir", SqlDataType.DateTime, ds.Tables(0).Rows(a).Item(17), ParamDirection.Input, True)
                End If
                clscn.AddParameter("@Status", SqlDataType.varchar, "Harap Dipilih", ParamDirection.Input, True)
                clscn.AddParameter("@NoRegistrasi", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(19), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra3", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(20), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra4", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(21), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra5", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(22), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra6", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(23), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra7", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(24), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra8", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(25), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra9", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(26), ParamDirection.Input, True)
                clscn.AddParameter("@Catatan", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(27), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra10", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(28), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra11", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(29), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra12", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(30), ParamDirection.Input, True)
                clscn.AddParameter("@Sumber", SqlDataType.varchar, "Import", ParamDirection.Input, True)
                clscn.AddParameter("@NamaDepan", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(32), ParamDirection.Input, True)
                clscn.AddParameter("@NamaBelakang", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(33), ParamDirection.Input, True)
                clscn.AddParameter("@JenisStatus", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(34), ParamDirection.Input, True)
                ' @Urutan comes from sheet column 35, the last column read. It is also the only
                ' int parameter apart from Flag that comes from the sheet.
                clscn.AddParameter("@Urutan", SqlDataType.int, ds.Tables(0).Rows(a).Item(35), ParamDirection.Input, True)
                clscn.AddParameter("@BranchId", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
                clscn.ExecuteCommand()
                baris = baris + 1
            ElseIf idValue > 0 Then
                clscn.BeginCommand("spUpdateBarang", CommandKind.StoredProcedure)
                clscn.AddParameter("@Flag", SqlDataType.int, ds.Tables(0).Rows(a).Item(1), ParamDirection.Input, True)
                clscn.AddParameter("@UserName", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(2), ParamDirection.Input, True)
                clscn.AddParameter("@Kode", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(3), ParamDirection.Input, True)
                clscn.AddParameter("@IdJenis", SqlDataType.int, 11, ParamDirection.Input, True)
                clscn.AddParameter("@Nama", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(6), ParamDirection.Input, True)
                clscn.AddParameter("@Keterangan", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(7), ParamDirection.Input, True)
                clscn.AddParameter("@Grup", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(8), ParamDirection.Input, True)
                clscn.AddParameter("@SubKode", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(9), ParamDirection.Input, True)
                clscn.AddParameter("@Kota", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(10), ParamDirection.Input, True)
                clscn.AddParameter("@JenisJalan", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(11), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra1", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(12), ParamDirection.Input, True)
                clscn.AddParameter("@NPWP", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(13), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra2", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(14), ParamDirection.Input, True)
                clscn.AddParameter("@Kontak", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(15), ParamDirection.Input, True)
                If Convert.ToString(ds.Tables(0).Rows(a).Item(16)) = "" Then
                    clscn.AddParameter("@TglMulai", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    clscn.AddParameter("@TglMulai", SqlDataType.DateTime, ds.Tables(0).Rows(a).Item(16), ParamDirection.Input, True)
                End If
                If Convert.ToString(ds.Tables(0).Rows(a).Item(17)) = "" Then
                    clscn.AddParameter("@TglAkhir", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    clscn.AddParameter("@TglAkhir", SqlDataType.DateTime, ds.Tables(0).Rows(a).Item(17), ParamDirection.Input, True)
                End If
                clscn.AddParameter("@Status", SqlDataType.varchar, "Harap Dipilih", ParamDirection.Input, True)
                clscn.AddParameter("@NoRegistrasi", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(19), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra3", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(20), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra4", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(21), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra5", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(22), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra6", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(23), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra7", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(24), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra8", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(25), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra9", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(26), ParamDirection.Input, True)
                clscn.AddParameter("@Catatan", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(27), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra10", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(28), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra11", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(29), ParamDirection.Input, True)
                clscn.AddParameter("@Ekstra12", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(30), ParamDirection.Input, True)
                clscn.AddParameter("@Sumber", SqlDataType.varchar, "Import", ParamDirection.Input, True)
                clscn.AddParameter("@NamaDepan", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(32), ParamDirection.Input, True)
                clscn.AddParameter("@NamaBelakang", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(33), ParamDirection.Input, True)
                clscn.AddParameter("@JenisStatus", SqlDataType.varchar, ds.Tables(0).Rows(a).Item(34), ParamDirection.Input, True)
                clscn.AddParameter("@Urutan", SqlDataType.int, ds.Tables(0).Rows(a).Item(35), ParamDirection.Input, True)
                clscn.AddParameter("@BranchId", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
                clscn.AddParameter("@Id", SqlDataType.int, ds.Tables(0).Rows(a).Item(0), ParamDirection.Input, True)
                clscn.ExecuteCommand()
                baris2 = baris2 + 1
            End If
        Next
        ' Reports both counts. Three rows with Ids 0, 0 and 7 give "Ditambah:2" and "Berhasil
        ' Diubah: 1". Rows with negative Ids appear in neither count.
        MsgBox("Kode pelanggan yang Ditambah:" & CStr(baris) & vbNewLine & "Kode pelanggan yang Berhasil Diubah: " & CStr(baris2), MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Recomputes the status from LevelOneCombo each time the control validates.
    ''' </summary>
    Private Sub StatusValidating(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Call SetDefaultStatus()
    End Sub

    ''' <summary>
    ''' Reloads with no extra filter. ResetFormState uses AppSettings.DefaultFilter instead, so here
    ''' only the branch restriction for "Cabang" users still applies.
    ''' </summary>
    Private Sub RefreshButton_Click(sender As Object, e As EventArgs)
        Call LoadRecords("")
    End Sub

    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs)
        ' F1 shows the Id of the focused row.
        If e.KeyCode = Keys.F1 Then
            MsgBox(Me.GridView1.GetFocusedRowCellValue("Id"), MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub LayoutMenuItem_Click(sender As Object, e As EventArgs)
        ' Saves under the same "LayoutBarang" key that ResetFormState loads, so the saved layout
        ' comes back the next time the form resets.
        AppSettings.SaveGridLayout(Me.GridView1, "LayoutBarang", Me)
    End Sub

    ''' <summary>
    ''' Handles FormClosed, despite its name. The lookup flag is cleared whichever path closed the
    ''' form, so the next opening starts in the normal idle state.
    ''' </summary>
    Private Sub ProductEntryForm_FormClosing(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        AppSettings.OpenedFromLookup = False
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Selects the first item when nothing is selected and the list is not empty, then opens the
    ''' dropdown. This is the reverse order of StatusCombo_Enter.
    ''' </summary>
    Private Sub Combo_Enter(sender As Object, e As EventArgs)
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
        sender.DroppedDown = True
    End Sub

    Private Sub Combo_KeyDown(sender As Object, e As KeyEventArgs)
    End Sub

    ''' <summary>
    ''' Refills both dependent combos, filtered by GroupCombo's displayed text (its Prov column),
    ''' not by its SelectedValue. Quotes are doubled as in DeleteRecord. LevelOneCombo uses Kota as
    ''' both value and display text. LevelTwoCombo shows jalankeKota and keeps jalan as its value.
    ''' </summary>
    Private Sub GroupCombo_SelectedIndexChanged(sender As Object, e As EventArgs)
        Call FillLookup(Me.LevelOneCombo, "Select Kota, Kota from ListKota where IdProv = '" & Replace(Me.GroupCombo.Text, "'", "''") & "'")
        Call FillLookup(Me.LevelTwoCombo, "Select jalan, jalankeKota from listjenisjalan where IdProv = '" & Replace(Me.GroupCombo.Text, "'", "''") & "'")
    End Sub
End Class

' Lets the user browse, add, edit and close out transaction records: the DevExpress grid shows
' rows returned by SC_TRANS_PEMBELIAN, and clicking or moving to a row copies its fields into the
' input group. Add and Edit unlock the inputs and set PilihanSimpan to 1 or 0. Save then checks
' the lookup and both combos and calls AddRecord or UpdateRecord, which pass stored-procedure
' parameters through clsDB and then run ExecuteActionCode. ExecuteActionCode branches on
' LabelAction, which ComboCategory_Validating fills, so the category combo must lose focus before
' Save. Save, delete and cancel all finish by clearing the inputs, restoring the browse buttons
' and setting PilihanSimpan back to -1.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks

Public Class AssetPurchaseForm
    ''' <summary>
    ''' Holds the grid's result set for the form's lifetime; LoadResults clears and refills it, so
    ''' the grid always shows the latest query.
    ''' </summary>
    Dim ds As New DataSet
    Dim clsDB As New DataAccess
    ''' <summary>
    ''' Shared scratch buffer that every query method overwrites before it calls clsDB.
    ''' </summary>
    Dim sqlQuery As String
    ''' <summary>
    ''' Save mode read by ButtonSave_Click and CloseOrConfirm: -1 while browsing, 1 after Add, 0
    ''' after Edit.
    ''' </summary>
    Dim PilihanSimpan As Integer = -1

    Dim Id As String
    Dim IdInventarisasiAset As String


    ''' <summary>
    ''' Builds a call to SC_TRANS_PEMBELIAN with WID as the first argument and runs it. When the
    ''' month picker is checked, it also adds a named TanggalJatuhTempo argument.
    ''' </summary>
    Public Sub LoadResults(ByVal WID As String)
        ds.Clear()

        Dim temp As String = ""
        ' The month and year are not zero-padded, so March of year Y becomes
        ' TanggalJatuhTempo='3/Y'.
        If PickerReportMonth.Checked = True Then
            temp = temp & ", TanggalJatuhTempo='" & PickerReportMonth.Value.Month & "/" & PickerReportMonth.Value.Year & "' "
        End If
        sqlQuery = "SC_TRANS_PEMBELIAN '" & WID & "' " & temp
        clsDB.isiDataSet(sqlQuery, ds)
        ' Each column setting below looks up a column by name, so the procedure's result must
        ' contain every one of these names or the lookup fails.
        GridResults.DataSource = ds.Tables(0).DefaultView

        ViewResults.Columns("NoInventarisasiAset").Visible = False
        ViewResults.Columns("Id").Visible = False
        ViewResults.Columns("NoBukti").Caption = "No. Bukti"
        ViewResults.Columns("IdLokasi").Visible = False
        ViewResults.Columns("WilayahAsal").Caption = "Wilayah Asal"
        ViewResults.Columns("TanggalPenerimaan").Caption = "Tanggal Penerimaan"
        ViewResults.Columns("LokasiAsal").Caption = "Lokasi Asal"
        ViewResults.Columns("TanggalPembayaran").Caption = "Tanggal Pembayaran"
        ViewResults.Columns("NamaPerusahaan").Caption = "Nama Perusahaan"
        ViewResults.Columns("UserName").Visible = False
        ViewResults.Columns("LastUpdate").Visible = False
        ViewResults.OptionsView.ColumnAutoWidth = False
        ViewResults.BestFitColumns()

        ' The footer under Tarif shows a row count, not a sum.
        ViewResults.Columns("Tarif").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        ViewResults.Columns("NoBukti").SummaryItem.DisplayFormat = "Total"

    End Sub

    ''' <summary>
    ''' Binds a combo to the query result, using the first column as the stored value and the second
    ''' as the shown text, so the result needs at least two columns.
    ''' </summary>
    Public Sub BindComboFromQuery(ByVal cb As ComboBox, ByVal StrSql As String)
        Dim ds As DataSet = New DataSet
        ds.Clear()
        sqlQuery = StrSql
        clsDB.isiDataSet(sqlQuery, ds)
        cb.DataSource = ds.Tables(0).DefaultView
        cb.ValueMember = ds.Tables(0).Columns(0).ToString
        cb.DisplayMember = ds.Tables(0).Columns(1).ToString
        ds.Dispose()

    End Sub

    ''' <summary>
    ''' Adds "All" and then column 1 of each row. Existing items are not removed, so each call
    ''' appends another full set.
    ''' </summary>
    Public Sub FillComboItems(ByVal cb As ComboBox, ByVal StrSql As String)
        Dim ds As DataSet = New DataSet
        ds.Clear()
        sqlQuery = StrSql
        clsDB.isiDataSet(sqlQuery, ds)
        cb.Items.Add("All")
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            cb.Items.Add(ds.Tables(0).Rows(i)(1))
        Next
        ds.Dispose()

    End Sub

    ''' <summary>
    ''' Binds the lookup to the query result and shows column 0. PopulateColumns must run before any
    ''' Columns(...) access, and the result needs a column named Id plus at least 14 columns in
    ''' total, because indexes 3 to 13 are hidden by position.
    ''' </summary>
    Public Sub ConfigureLookup(ByVal cb As DevExpress.XtraEditors.LookUpEdit, ByVal StrSql As String, ByVal caption As String)
        Dim ds As DataSet = New DataSet
        sqlQuery = StrSql
        clsDB.isiDataSet(sqlQuery, ds)
        cb.Properties.DataSource = ds.Tables(0)
        cb.Properties.DisplayMember = ds.Tables(0).Columns(0).ToString
        cb.Properties.ValueMember = "Id"
        cb.Properties.PopulateColumns()
        cb.Properties.Columns("Id").Visible = False

        cb.Properties.Columns(3).Visible = False
        cb.Properties.Columns(4).Visible = False
        cb.Properties.Columns(5).Visible = False
        cb.Properties.Columns(6).Visible = False
        cb.Properties.Columns(7).Visible = False
        cb.Properties.Columns(8).Visible = False
        cb.Properties.Columns(9).Visible = False
        cb.Properties.Columns(10).Visible = False
        cb.Properties.Columns(11).Visible = False
        cb.Properties.Columns(12).Visible = False
        cb.Properties.Columns(13).Visible = False

        ' After hiding, only columns 0 and 2 keep a caption of their own among the visible ones.
        cb.Properties.Columns(2).Caption = caption
        cb.Properties.Columns(0).Caption = "No Bukti"

        cb.Properties.PopupWidth = 600


    End Sub

    ''' <summary>
    ''' Fills the lookup and category combo before selecting index 0, because setting SelectedIndex
    ''' = 0 on an empty combo throws. It then loads the grid and sets the browse-state buttons.
    ''' </summary>
    Public Sub LoadInitialState()
        ConfigureLookup(LookupRecord, "SC_TRANS_PEMBELIAN", "Id")
        BindComboFromQuery(ComboCategory, "SC_LIST_WILAYAH")
        ComboCategory.SelectedIndex = 0
        ComboStatus.SelectedIndex = 0
        LoadResults(AppConfig.DefaultFilter)
        ButtonAdd.Enabled = True
        ButtonEdit.Enabled = False
        ButtonSave.Enabled = False
        ButtonDelete.Enabled = False
        ButtonCancel.Enabled = True
        ButtonClose.Enabled = True
        GridResults.Enabled = True
        ButtonAdd.Focus()
        GroupInput.Enabled = False

    End Sub

    ''' <summary>
    ''' A negative FocusedRowHandle means no data row is focused, for example on an empty grid, so
    ''' nothing is copied.
    ''' </summary>
    Public Sub LoadSelectedRecord()
        If ViewResults.FocusedRowHandle < 0 Then
            Exit Sub
        Else
            ' LabelId holds IdWilayah, which UpdateRecord later sends as @IdKategori and
            ' DeleteRecord uses as its key.
            LabelId.Text = ViewResults.GetFocusedRowCellValue("IdWilayah")
            LookupRecord.EditValue = ViewResults.GetFocusedRowCellValue("Id")
            ComboCategory.Text = ViewResults.GetFocusedRowCellValue("WilayahAsal")
            PickerEntryDate.Value = ViewResults.GetFocusedRowCellValue("TanggalPenerimaan")
            ComboStatus.Text = ViewResults.GetFocusedRowCellValue("LokasiAsal")
            ' A null payment date unchecks the picker, and AddRecord and UpdateRecord turn an
            ' unchecked picker back into DBNull.
            If IsDBNull(ViewResults.GetFocusedRowCellValue("TanggalPembayaran")) Then
                PickerFromDate.Checked = False
            Else
                PickerFromDate.Value = ViewResults.GetFocusedRowCellValue("TanggalPembayaran")
                PickerFromDate.Checked = True
            End If
            TextDescription.Text = ViewResults.GetFocusedRowCellValue("NamaPerusahaan")
            ' PPN, PPH and Tarif land in TextName, TextAmount and TextReference respectively. The
            ' save methods read these boxes under other parameter names.
            TextName.Text = ViewResults.GetFocusedRowCellValue("PPN")
            TextAmount.Text = ViewResults.GetFocusedRowCellValue("PPH")
            TextReference.Text = ViewResults.GetFocusedRowCellValue("Tarif")

        End If
    End Sub

    ''' <summary>
    ''' Queues parameters for SC_INSERT_TRANS_PEMBELIAN, runs it, and only then runs
    ''' ExecuteActionCode. Val turns a non-numeric lookup value into 0, and dates are sent as
    ''' strings formatted with AppConfig.DateFormat.
    ''' </summary>
    Public Sub AddRecord()
        clsDB.SetSP("SC_INSERT_TRANS_PEMBELIAN", CommandKind.StoredProcedure)
        clsDB.SetPar("@NoInventarisasiAset", SqlColumnType.int, Val(LookupRecord.EditValue), ParamDirection.Input, True)
        clsDB.SetPar("@IdWilayah", SqlColumnType.varchar, ComboCategory.Text, ParamDirection.Input, True)
        clsDB.SetPar("@TanggalPenerimaan", SqlColumnType.DateTime, Format(PickerEntryDate.Value, AppConfig.DateFormat), ParamDirection.Input, True)
        clsDB.SetPar("@IdLokasi", SqlColumnType.varchar, ComboStatus.Text, ParamDirection.Input, True)
        If PickerFromDate.Checked = True Then
            clsDB.SetPar("@TanggalPembayaran", SqlColumnType.DateTime, Format(PickerFromDate.Value, AppConfig.DateFormat), ParamDirection.Input, True)
        Else
            clsDB.SetPar("@TanggalPembayaran", SqlColumnType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        clsDB.SetPar("@NamaPerusahaan", SqlColumnType.varchar, Trim(TextDescription.Text), ParamDirection.Input, True)
        clsDB.SetPar("@PPH", SqlColumnType.varchar, "", ParamDirection.Input, True)
        clsDB.SetPar("@PPN", SqlColumnType.varbinary, DBNull.Value, ParamDirection.Input, True)
        clsDB.SetPar("@Tarif", SqlColumnType.varchar, Trim(TextAmount.Text), ParamDirection.Input, True)
        clsDB.SetPar("@NoBukti", SqlColumnType.varchar, Trim(TextReference.Text), ParamDirection.Input, True)
        clsDB.SetPar("@WilayahAsal", SqlColumnType.varchar, Trim(TextName.Text), ParamDirection.Input, True)
        clsDB.RunSP()
        ExecuteActionCode()

    End Sub

    Public Sub AddRecordOnDate(ByVal tl As DateTime)
        clsDB.SetSP("sc_update_trans_pembelian", CommandKind.StoredProcedure)
        clsDB.SetPar("@NoInventarisasiAset", SqlColumnType.int, Val(LookupRecord.EditValue), ParamDirection.Input, True)
        clsDB.SetPar("@IdWilayah", SqlColumnType.varchar, ComboCategory.Text, ParamDirection.Input, True)
        clsDB.SetPar("@TanggalPenerimaan", SqlColumnType.DateTime, Format(tl, AppConfig.DateFormat), ParamDirection.Input, True)
        clsDB.SetPar("@IdLokasi", SqlColumnType.varchar, "U00", ParamDirection.Input, True)
        clsDB.SetPar("@TanggalPembayaran", SqlColumnType.DateTime, DBNull.Value, ParamDirection.Input, True)
        clsDB.SetPar("@NamaPerusahaan", SqlColumnType.varchar, Trim(TextDescription.Text), ParamDirection.Input, True)
        clsDB.SetPar("@PPH", SqlColumnType.varchar, "", ParamDirection.Input, True)
        clsDB.SetPar("@PPN", SqlColumnType.varbinary, DBNull.Value, ParamDirection.Input, True)
        clsDB.SetPar("@Tarif", SqlColumnType.varchar, Trim(TextAmount.Text), ParamDirection.Input, True)
        clsDB.SetPar("@WilayahAsal", SqlColumnType.varchar, Trim(TextReference.Text), ParamDirection.Input, True)
        clsDB.SetPar("@Id", SqlColumnType.varchar, Trim(TextName.Text), ParamDirection.Input, True)
        clsDB.RunSP()
    End Sub

    Public Sub UpdateRecord()
        clsDB.SetSP("sc_update_trans_pembelian", CommandKind.StoredProcedure)
        clsDB.SetPar("@NoInventarisasiAset", SqlColumnType.int, Val(LookupRecord.EditValue), ParamDirection.Input, True)
        clsDB.SetPar("@IdWilayah", SqlColumnType.varchar, ComboCategory.Text, ParamDirection.Input, True)
        clsDB.SetPar("@TanggalPenerimaan", SqlColumnType.DateTime, Format(PickerEntryDate.Value, AppConfig.DateFormat), ParamDirection.Input, True)
        clsDB.SetPar("@IdLokasi", SqlColumnType.varchar, ComboStatus.Text, ParamDirection.Input, True)
        If PickerFromDate.Checked = True Then
            clsDB.SetPar("@TanggalPembayaran", SqlColumnType.DateTime, Format(PickerFromDate.Value, AppConfig.DateFormat), ParamDirection.Input, True)
        Else
            clsDB.SetPar("@TanggalPembayaran", SqlColumnType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        clsDB.SetPar("@NamaPerusahaan", SqlColumnType.varchar, Trim(TextDescription.Text), ParamDirection.Input, True)
        clsDB.SetPar("@PPH", SqlColumnType.varchar, "", ParamDirection.Input, True)
        clsDB.SetPar("@PPN", SqlColumnType.varbinary, DBNull.Value, ParamDirection.Input, True)
        clsDB.SetPar("@Tarif", SqlColumnType.varchar, Trim(TextAmount.Text), ParamDirection.Input, True)
        clsDB.SetPar("@WilayahAsal", SqlColumnType.varchar, Trim(TextReference.Text), ParamDirection.Input, True)
        clsDB.SetPar("@Id", SqlColumnType.varchar, Trim(TextName.Text), ParamDirection.Input, True)
        clsDB.SetPar("@IdKategori", SqlColumnType.int, Val(LabelId.Text), ParamDirection.Input, True)

        clsDB.RunSP()

        ExecuteActionCode()
    End Sub

    ''' <summary>
    ''' Chooses a statement by the text in LabelAction; any other text, including one left by a
    ''' lookup that found nothing, runs nothing. Each branch joins the receipt date, formatted with
    ''' AppConfig.QueryDateFormat, with the numeric lookup value.
    ''' </summary>
    Public Sub ExecuteActionCode()
        Select Case LabelAction.Text
            Case "ACTION_A"
                sqlQuery = "" & Format(PickerEntryDate.Value, AppConfig.QueryDateFormat) & "" & CStr(Val(LookupRecord.EditValue))
                clsDB.ExecSQL(sqlQuery)
            Case "ACTION_B"
                ' Single quotes in user text are doubled before they are joined into the
                ' statement, so O'Neil becomes O''Neil.
                sqlQuery = "" & Format(PickerEntryDate.Value, AppConfig.QueryDateFormat) & "" & Replace(Trim(TextAmount.Text), "'", "''") & "" & CStr(Val(LookupRecord.EditValue))
                clsDB.ExecSQL(sqlQuery)
            Case "ACTION_C"
                sqlQuery = "" & Format(PickerEntryDate.Value, AppConfig.QueryDateFormat) & "" & Replace(Trim(TextAmount.Text), "'", "''") & "" & Replace(Trim(TextReference.Text), "'", "''") & "" & CStr(Val(LookupRecord.EditValue))
                clsDB.ExecSQL(sqlQuery)
            Case "ACTION_D"
                sqlQuery = "" & Format(PickerEntryDate.Value, AppConfig.QueryDateFormat) & "" & CStr(Val(LookupRecord.EditValue))
                clsDB.ExecSQL(sqlQuery)
            Case "ACTION_E"
                sqlQuery = "" & Format(PickerEntryDate.Value, AppConfig.QueryDateFormat) & "" & Replace(Trim(TextAmount.Text), "'", "''") & "" & CStr(Val(LookupRecord.EditValue))
                clsDB.ExecSQL(sqlQuery)
            Case "ACTION_F"
                sqlQuery = "" & Format(PickerEntryDate.Value, AppConfig.QueryDateFormat) & "" & CStr(Val(LookupRecord.EditValue))
                clsDB.ExecSQL(sqlQuery)
        End Select
    End Sub

    ''' <summary>
    ''' Passes Val(LabelId.Text) as one quoted argument. A label reading "12abc" gives Val = 12 and
    ''' SC_UPDATE_TRANS_PEMBELIAN '12'.
    ''' </summary>
    Public Sub DeleteRecord()

        sqlQuery = "SC_UPDATE_TRANS_PEMBELIAN '" & CStr(Val(LabelId.Text)) & "'"
        clsDB.ExecSQL(sqlQuery)

    End Sub

    ''' <summary>
    ''' Unlocks the inputs and locks the grid so the selection cannot change while editing;
    ''' PilihanSimpan = 1 sends Save to AddRecord.
    ''' </summary>
    Public Sub EnterAddMode()
        GroupInput.Enabled = True
        GridResults.Enabled = False
        ButtonAdd.Enabled = False
        ButtonEdit.Enabled = False
        ButtonSave.Enabled = True
        ButtonDelete.Enabled = False
        ButtonCancel.Enabled = True
        ButtonClose.Enabled = True
        PilihanSimpan = 1
    End Sub

    ''' <summary>
    ''' PilihanSimpan = 0 sends Save to the update path. The lookup is taken out of the tab order
    ''' and focus starts on ComboStatus, and Combo_Enter sets TabStop back to True on the combos.
    ''' </summary>
    Public Sub EnterEditMode()
        GroupInput.Enabled = True
        GridResults.Enabled = False
        ButtonAdd.Enabled = False
        ButtonEdit.Enabled = False
        ButtonSave.Enabled = True
        ButtonDelete.Enabled = False
        ButtonCancel.Enabled = True
        ButtonClose.Enabled = True
        PilihanSimpan = 0
        LookupRecord.TabStop = False
        ComboStatus.Focus()
    End Sub

    ''' <summary>
    ''' Reloads the grid with the default filter, then clears the inputs and returns to browse mode.
    ''' </summary>
    Public Sub ReturnToBrowse()
        LoadResults(AppConfig.DefaultFilter)
        GroupInput.Enabled = False
        GridResults.Enabled = True
        ButtonAdd.Enabled = True
        ButtonEdit.Enabled = False
        ButtonSave.Enabled = False
        ButtonDelete.Enabled = False
        ButtonCancel.Enabled = True
        ButtonClose.Enabled = True
        ButtonAdd.Focus()
        ClearInputs()
        PilihanSimpan = -1
    End Sub

    ''' <summary>
    ''' Sets the lookup to 0, the value the Save check treats as "not chosen", and moves both combos
    ''' back to their first item.
    ''' </summary>
    Public Sub ClearInputs()
        GroupInput.Enabled = False
        GridResults.Enabled = True
        ButtonAdd.Enabled = True
        ButtonEdit.Enabled = False
        ButtonSave.Enabled = False
        ButtonDelete.Enabled = False
        ButtonCancel.Enabled = True
        ButtonClose.Enabled = True
        ButtonAdd.Focus()
        LookupRecord.EditValue = 0
        ComboCategory.SelectedIndex = 0
        ComboStatus.SelectedIndex = 0
        PickerFromDate.Checked = False
        TextDescription.Clear()
        TextName.Clear()
        TextAmount.Clear()
        TextReference.Clear()
    End Sub

    ''' <summary>
    ''' Does the same work as ReturnToBrowse; the delete handler calls it.
    ''' </summary>
    Public Sub ReturnToBrowseAfterDelete()
        LoadResults(AppConfig.DefaultFilter)
        GroupInput.Enabled = False
        GridResults.Enabled = True
        ButtonAdd.Enabled = True
        ButtonEdit.Enabled = False
        ButtonSave.Enabled = False
        ButtonDelete.Enabled = False
        ButtonCancel.Enabled = True
        ButtonClose.Enabled = True
        ButtonAdd.Focus()
        ClearInputs()
        PilihanSimpan = -1
    End Sub

    ''' <summary>
    ''' Clears the inputs without reloading the grid, so a cancelled edit leaves the listed rows as
    ''' they were.
    ''' </summary>
    Public Sub ResetForNewEntry()
        GroupInput.Enabled = False
        GridResults.Enabled = True
        ButtonAdd.Enabled = True
        ButtonEdit.Enabled = False
        ButtonSave.Enabled = False
        ButtonDelete.Enabled = False
        ButtonCancel.Enabled = True
        ButtonClose.Enabled = True
        ButtonAdd.Focus()
        ClearInputs()
        PilihanSimpan = -1
    End Sub

    ''' <summary>
    ''' In browse mode (-1) the form closes at once; in add or edit mode it closes only after a Yes
    ''' answer.
    ''' </summary>
    Public Sub CloseOrConfirm()
        If PilihanSimpan = -1 Then
            Me.Close()
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub ReportForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The grid layout is applied before LoadInitialState binds data and sets the column
        ' captions.
        AppConfig.formatgrid(ViewResults, "UTREE_MUTASI")
        LoadInitialState()
    End Sub

    ''' <summary>
    ''' Add mode is entered only when AppConfig.CanAdd allows it.
    ''' </summary>
    Private Sub ButtonAdd_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdd.Click
        If AppConfig.CanAdd("ADD") = False Then
            MsgBox("Anda Tidak Bisa Menambah Data", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterAddMode()
    End Sub

    Private Sub ButtonEdit_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEdit.Click
        If AppConfig.CanEdit("UPDATE") = False Then
            MsgBox("Anda Tidak Bisa Merubah Data", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterEditMode()
    End Sub

    ''' <summary>
    ''' Checks run in order, and the first failure focuses its control and stops. A lookup value
    ''' that is empty, 0 or non-numeric gives Val = 0 and is rejected.
    ''' </summary>
    Private Sub ButtonSave_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSave.Click
        If Val(Trim(CStr(LookupRecord.EditValue))) = 0 Then
            MsgBox("Invetori aset belum dipilih.", MsgBoxStyle.Information)
            LookupRecord.Focus()
            Exit Sub
        ElseIf ComboCategory.SelectedIndex = -1 Then
            MsgBox("Wilayah belum dipilih.", MsgBoxStyle.Information)
            ComboCategory.Focus()
            Exit Sub
        ElseIf ComboStatus.SelectedIndex = -1 Then
            MsgBox("Lokasi belum dipilih.", MsgBoxStyle.Information)
            ComboStatus.Focus()
            Exit Sub
        Else
            If PilihanSimpan = 1 Then
                AddRecord()
            Else
                ' In edit mode with ComboStatus text empty, a Yes answer runs the update and then
                ' a second update with a date typed by the user.
                If ComboStatus.Text = "" Then
                    If MsgBox("Tanggal Pembayaran Kosong, Ingin Menambah Data Ini?", vbYesNo) = vbYes Then
                        UpdateRecord()
                        ' The typed text is converted to Date implicitly under the current
                        ' culture. Text that cannot be read as a date throws InvalidCastException
                        ' after UpdateRecord has already run.
                        Dim tgl As Date = InputBox("Isi tanggal pembayaran", "", Now.ToString("dd/M/yyyy"))
                        AddRecordOnDate(tgl)
                    Else
                        UpdateRecord()
                    End If
                Else
                    UpdateRecord()
                End If
            End If
            ' Runs after every path that reaches here, so the grid is reloaded and the mode reset
            ' even when the first update ran without the second.
            ReturnToBrowse()

        End If
    End Sub

    Private Sub ButtonDelete_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDelete.Click
        ' Permission comes from AppConfig.CanDelete; the confirmation then decides whether
        ' DeleteRecord runs.
        If AppConfig.CanDelete("ADD") = False Then
            MsgBox("Anda Tidak Bisa Menghapus Data", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Anda Yakin Proses Pembayaran Sudah Selesai", vbYesNo) = vbYes Then
            DeleteRecord()
            ReturnToBrowseAfterDelete()
        End If
    End Sub

    Private Sub ButtonCancel_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCancel.Click
        ResetForNewEntry()
    End Sub

    Private Sub ButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClose.Click
        CloseOrConfirm()
    End Sub

    ''' <summary>
    ''' Any selected row loads into the inputs and moves the buttons to the edit/delete state, and
    ''' Add is disabled until the user cancels.
    ''' </summary>
    Private Sub ViewResults_Click(sender As Object, e As System.EventArgs) Handles ViewResults.Click
        If ViewResults.GetSelectedRows.Length <> 0 Then
            LoadSelectedRecord()
            ButtonCancel.Enabled = True
            ButtonEdit.Enabled = True
            ButtonDelete.Enabled = True
            ButtonSave.Enabled = False
            ButtonAdd.Enabled = False

        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The row is loaded before the permission check, so the inputs show the record even when
    ''' editing is refused.
    ''' </summary>
    Private Sub ViewResults_DoubleClick(sender As Object, e As System.EventArgs) Handles ViewResults.DoubleClick
        If ViewResults.GetSelectedRows.Length <> 0 Then
            LoadSelectedRecord()
            If AppConfig.CanEdit("UPDATE") = False Then
                MsgBox("Anda Tidak Bisa Merubah Data", MsgBoxStyle.Information)
                Exit Sub
            End If
            EnterEditMode()
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Repeats the click handling on key release, so arrow-key movement also keeps the inputs in
    ''' step with the grid.
    ''' </summary>
    Private Sub ViewResults_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ViewResults.KeyUp
        If ViewResults.GetSelectedRows.Length <> 0 Then
            LoadSelectedRecord()
            ButtonCancel.Enabled = True
            ButtonEdit.Enabled = True
            ButtonDelete.Enabled = True
            ButtonSave.Enabled = False
            ButtonAdd.Enabled = False

        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The sender is late-bound. An empty selection is replaced with index 1, the second item,
    ''' which needs at least two items in the list.
    ''' </summary>
    Private Sub Combo_Enter(sender As Object, e As System.EventArgs) Handles ComboCategory.Enter, ComboStatus.Enter
        If sender.SelectedIndex = -1 Then
            sender.SelectedIndex = 1
        End If

        sender.TabStop = True
    End Sub

    ''' <summary>
    ''' Enter (character 13) is turned into a Tab keystroke, so pressing Enter moves focus to the
    ''' next control in tab order.
    ''' </summary>
    Private Sub Input_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextDescription.KeyPress, PickerEntryDate.KeyPress, PickerFromDate.KeyPress, PickerReportMonth.KeyPress, TextAmount.KeyPress, TextName.KeyPress, TextReference.KeyPress
        If Asc(e.KeyChar) = 13 Then
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub Combo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboCategory.KeyPress, ComboStatus.KeyPress
        If Asc(e.KeyChar) = 13 Then
            ' Enter only advances when the combo has both a selection and non-blank text; Or
            ' evaluates both tests either way.
            If sender.SelectedIndex = -1 Or Trim(sender.Text) = "" Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub ButtonRefresh_Click(sender As System.Object, e As System.EventArgs) Handles ButtonRefresh.Click
        LoadResults("")

    End Sub

    ''' <summary>
    ''' Wraps the grid in a composite link inside its own printing system. CreatePageForEachLink
    ''' must run before ExportToXlsx so that pages exist to write.
    ''' </summary>
    Private Sub ButtonExport_Click(sender As System.Object, e As System.EventArgs) Handles ButtonExport.Click
        Dim saveDialog As New SaveFileDialog
        saveDialog.Filter = ""
        If saveDialog.ShowDialog() = DialogResult.OK Then
            Dim printingSystem As New PrintingSystemBase
            Dim compositeLink As New CompositeLinkBase
            compositeLink.PrintingSystemBase = printingSystem
            Dim gridLink As New PrintableComponentLinkBase
            gridLink.Component = GridResults
            compositeLink.Links.Add(gridLink)
            Dim options As New XlsxExportOptions
            options.ExportMode = XlsxExportMode.SingleFilePageByPage
            compositeLink.CreatePageForEachLink()
            compositeLink.ExportToXlsx(saveDialog.FileName, options)
        End If
    End Sub

    Private Sub MenuItemFormat_Click(sender As Object, e As System.EventArgs) Handles MenuItemFormat.Click
        AppConfig.formatgridextratitle(ViewResults, "Pesanan", Me)
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the category combo and stores the lookup result from sc_get_id_lokasi
    ''' in LabelAction, which later picks the branch in ExecuteActionCode.
    ''' </summary>
    Private Sub ComboCategory_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ComboCategory.Validating
        sqlQuery = "sc_get_id_lokasi '" & ComboCategory.SelectedValue & "'"
        LabelAction.Text = clsDB.getDLookup(sqlQuery)

    End Sub

    ''' <summary>
    ''' Opens the drop-down as soon as the lookup gets focus, which puts the hidden-column layout
    ''' from ConfigureLookup in front of the user straight away.
    ''' </summary>
    Private Sub LookupRecord_Enter(sender As Object, e As System.EventArgs) Handles LookupRecord.Enter
        sender.ShowPopup()
    End Sub
End Class

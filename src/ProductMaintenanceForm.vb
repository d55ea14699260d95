''' <summary>
''' A Windows Forms maintenance screen for the rows of table tub_cntr, listed in a DevExpress grid
''' and edited through a details group of text boxes, combos, a check box and a date picker. Control
''' runs through the mode field iSm: -1 means idle, 1 means adding and 0 means editing. The add and
''' edit handlers set it, save reads it to pick the insert or the update stored procedure, and
''' ResetEditState puts it back to -1. Clicking the grid or releasing a key on it copies the focused
''' row into the controls through LoadSelectedRow, and that row's id, held in _hiddenTotalLabel, is
''' what update, delete and the duplicate check work on. After each save or delete the grid reloads
''' with AppSettings.DefaultFilter and the form returns to its idle layout.
''' </summary>
Public Class ProductMaintenanceForm
    ''' <summary>
    ''' Data source of the grid; LoadGrid clears and refills this same DataSet, so the grid is
    ''' rebound to its first table on every reload.
    ''' </summary>
    Private daSet As System.Data.DataSet = New System.Data.DataSet
    ''' <summary>
    ''' Handles every database call on the form: dataset fills, scalar lookups through byob,
    ''' non-queries and the stored-procedure commands.
    ''' </summary>
    Dim dcn As New DataAccess3
    ''' <summary>
    ''' Scratch SQL text shared by several methods; each one overwrites it before use, so it holds
    ''' nothing between calls.
    ''' </summary>
    Dim sSql As String
    ''' <summary>
    ''' Form mode: -1 idle, 1 adding, 0 editing; CloseForm, IsCodeDuplicate and the save handler all
    ''' branch on it.
    ''' </summary>
    Dim iSm As Integer = -1
    ''' <summary>
    ''' Holds the trimmed code as it stood when edit mode began.
    ''' </summary>
    Dim kdlm As String
    ''' <summary>
    ''' Value returned by the duplicate lookup in IsCodeDuplicate; it is compared with the code
    ''' typed by the user.
    ''' </summary>
    Dim kdkt As String
    Dim ketik As String
    ''' <summary>
    ''' True once the unit text box holds a decimal point; the key handler clears it again whenever
    ''' the text has no ".".
    ''' </summary>
    Dim tutf As Boolean = False
    Dim dsTable As System.Data.DataSet = New System.Data.DataSet
    ''' <summary>
    ''' All startup work is delegated to ApplyInitialState, which the form also relies on for its
    ''' idle button layout.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ApplyInitialState()
    End Sub
#Region "Tampil"
    ''' <summary>
    ''' Every column named here must be present in the SELECT * result that LoadGrid binds, so this
    ''' has to run after LoadGrid; ApplyInitialState keeps that order.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        _gridView.Columns("id").Visible = False
        _gridView.Columns("No_LO").Caption = "No LO"
        _gridView.Columns("No_LO").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        _gridView.Columns("kawasan").Caption = "KAWASAN"
        _gridView.Columns("nm_ctr").Caption = "Jns Ctr"
        _gridView.Columns("etc").Caption = "ET. Container"
        _gridView.Columns("jumlah_ctr").Caption = "Jumlah CTR"
        _gridView.Columns("pemilik").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        _gridView.Columns("kd_ctr").Caption = "CTR.Kode"
        _gridView.Columns("ukuran").Caption = "CTR.Size"
        _gridView.Columns("nm_brg").Caption = "JNS BRG"
        _gridView.Columns("nm_supir").Caption = "Nama Supir"
        _gridView.Columns("ket_lain").Visible = False
        _gridView.Columns("BANDARA").Visible = False
    End Sub
    Public Sub LoadGrid(ByVal filter As String)
        daSet.Clear()
        ' Rows are matched on the first six characters of no_lo, so a non-empty filter must be
        ' exactly six characters to match anything; an empty filter matches every row.
        sSql = "SELECT * FROM tub_cntr WHERE ('" & filter & "'='' or LEFT(no_lo ,  6 ) ='" & filter & "')"
        ' Only the "Normal" branch-list mode limits rows to the current branch; any other mode
        ' shows rows of all branches.
        If AppSettings.BranchListMode = "Normal" Then
            sSql = sSql & " and kd_cbg=" & AppSettings.BranchNo
        End If
        ' Newest payment date comes first, so freshly paid rows sit at the top of the grid.
        sSql = sSql & " order by tgl_byr desc"
        dcn.FillDataSet(sSql, daSet)
        _gridControl.DataSource = daSet.Tables(0).DefaultView
        ' Auto width is turned off first so that the widths worked out by BestFitColumns are kept
        ' instead of being stretched to the grid's width.
        _gridView.OptionsView.ColumnAutoWidth = False
        _gridView.BestFitColumns()
        ' Footer shows how many kawasan values are listed, formatted with group separators and no
        ' decimals, e.g. 1234 rows show as "1,234" in an English culture.
        _gridView.Columns("kawasan").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        _gridView.Columns("kawasan").SummaryItem.DisplayFormat = "{0:n0}"
    End Sub
    ''' <summary>
    ''' The query must return at least two columns: the first becomes the combo's value and the
    ''' second its displayed text.
    ''' </summary>
    Public Sub BindLookup(ByVal combo As ComboBox, ByVal query As String)

        Dim StrData As New DataSet
        StrData.Clear()
        sSql = query
        dcn.FillDataSet(sSql, StrData)
        combo.DataSource = StrData.Tables(0).DefaultView
        combo.ValueMember = StrData.Tables(0).Columns(0).ToString
        combo.DisplayMember = StrData.Tables(0).Columns(1).ToString
        StrData.Dispose()

    End Sub
    ''' <summary>
    ''' Quotes are doubled so that a term like d'or becomes d''or inside the literal; the statement
    ''' goes to ExecuteNonQuery, so no rows are read back here.
    ''' </summary>
    Public Sub ExecuteSqlText(ByVal code As String, ByVal nameText As String)

        sSql = "Select * from br where kd_brg like '%" & Replace(code, "'", "''") & "%' or nm_brg like '%" & Replace(nameText, "'", "''") & "%'"
        dcn.ExecuteNonQuery(sSql)

    End Sub
    ''' <summary>
    ''' Lookups are bound first, then the grid, then the columns are configured; only add, cancel
    ''' and close stay usable and the details group is locked until a mode is chosen.
    ''' </summary>
    Public Sub ApplyInitialState()
        BindLookup(_groupComboBox, "select * from q_tub_cntr")
        BindLookup(_categoryComboBox, "select * from tub_brg")
        BindLookup(_typeComboBox, "select * from tub_ctr")
        LoadGrid(AppSettings.DefaultFilter)
        ConfigureGridColumns()
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _gridControl.Enabled = True
        _detailsGroup.Enabled = False
        ' The branch setting is upper-cased before the compare, so "jakarta" also matches; values
        ' other than the two cases leave the name box's casing as it is.
        Select Case UCase(AppSettings.bwcn)
            Case "JAKARTA"
                _nameTextBox.CharacterCasing = CharacterCasing.Upper
            Case "MALANG"
                _nameTextBox.CharacterCasing = CharacterCasing.Lower
        End Select
    End Sub
    ''' <summary>
    ''' Reads the focused row, not a selected one; the two hidden labels keep that row's id and bl
    ''' value for update, delete and the duplicate check.
    ''' </summary>
    Public Sub LoadSelectedRow()
        If _gridView.SelectedRowsCount > 0 Then
            _hiddenTotalLabel.Text = _gridView.GetFocusedRowCellValue("id")
            _codeTextBox.Text = _gridView.GetFocusedRowCellValue("No_LO")
            _nameTextBox.Text = _gridView.GetFocusedRowCellValue("nm_supir")
            _groupComboBox.Text = _gridView.GetFocusedRowCellValue("nm_ctr")
            _categoryComboBox.Text = _gridView.GetFocusedRowCellValue("nm_brg")
            _typeComboBox.Text = _gridView.GetFocusedRowCellValue("ukuran")
            _unitTextBox.Text = _gridView.GetFocusedRowCellValue("jumlah_ctr")
            ' The cell value is converted to Boolean on assignment, so aktif must hold a value
            ' that converts.
            _activeCheckBox.Checked = _gridView.GetFocusedRowCellValue("aktif")
            _hiddenRateLabel.Text = _gridView.GetFocusedRowCellValue("bl")
            _descriptionTextBox.Text = _gridView.GetFocusedRowCellValue("no_seal")
            ' A null expiry leaves the picker unchecked, which later makes save send DBNull for
            ' @tgl_exp.
            If IsDBNull(_gridView.GetFocusedRowCellValue("etc")) Then
                _expiryPicker.Checked = False
            Else
                _expiryPicker.Checked = True
                _expiryPicker.Value = _gridView.GetFocusedRowCellValue("etc")
            End If
            _remarksTextBox.Text = _gridView.GetFocusedRowCellValue("Kawasan")
        End If
    End Sub
#End Region
#Region "Baru"
    ''' <summary>
    ''' Proposes the next code for the current branch, fills it in and switches the form into add
    ''' mode.
    ''' </summary>
    Public Sub EnterAddMode()


        ' Takes the highest last-eight-character tail among codes whose first six characters equal
        ' the branch number and adds 1, e.g. a top tail of 00000041 gives 42.
        _codeTextBox.Text = dcn.byob("select top 1 right(no_lo,8) + 1 from tub_cntr where left(no_lo,6) =" & AppSettings.BranchNo & " order by right(no_lo,8) desc")
        ' Pads to five digits behind the prefix, e.g. 42 becomes "LO-00042"; values longer than
        ' five digits are left unpadded.
        _codeTextBox.Text = "LO-" & StrDup(Math.Max(0, 5 - Trim(_codeTextBox.Text).Length), "0") & Trim(_codeTextBox.Text)
        ' Unlocks the details and locks the grid so that the focused row cannot change while a new
        ' record is typed.
        _detailsGroup.Enabled = True
        _gridControl.Enabled = False
        _addButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        ' Add mode: save will insert, and the duplicate check will look at every row of the branch
        ' rather than excluding one id.
        iSm = 1

    End Sub
    ''' <summary>
    ''' Relies on LoadSelectedRow having already filled the fields and _hiddenTotalLabel, since
    ''' UpdateRecord takes the row id from that label.
    ''' </summary>
    Public Sub EnterEditMode()
        _detailsGroup.Enabled = True
        _gridControl.Enabled = False
        _addButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        ' Edit mode: save will update, and the duplicate check skips the row being edited.
        iSm = 0
        kdlm = Trim(_codeTextBox.Text)
    End Sub
#End Region
#Region "Batal"
    ''' <summary>
    ''' Returns the form to idle: the grid is usable again, the details are locked and cleared, and
    ''' only add, cancel and close remain enabled.
    ''' </summary>
    Public Sub ResetEditState()

        _detailsGroup.Enabled = False
        _gridControl.Enabled = True
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _addButton.Focus()
        _codeTextBox.Clear()
        _nameTextBox.Clear()
        _unitTextBox.Clear()
        _rateTextBox.Clear()
        ' The hidden labels go back to 0, so Val on them yields id 0 until another row is loaded.
        _hiddenRateLabel.Text = 0
        _hiddenTotalLabel.Text = 0
        _descriptionTextBox.Clear()
        _remarksTextBox.Clear()
        _expiryPicker.Checked = False

        ' Back to idle, so CloseForm will close without asking for confirmation.
        iSm = -1
    End Sub
    ''' <summary>
    ''' Discards the typed values; nothing is written to the database.
    ''' </summary>
    Public Sub CancelEdit()
        ResetEditState()
    End Sub
    ''' <summary>
    ''' Asks for confirmation only while adding or editing (iSm not -1); in idle mode the form
    ''' closes straight away.
    ''' </summary>
    Public Sub CloseForm()
        If iSm = -1 Then
            Me.Close()
        ElseIf MsgBox("Data belum disimpan, tetap keluar?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
        ' This flag is cleared even when the user answers No and the form stays open.
        AppSettings.bwaq = False
    End Sub
#End Region
#Region "Proses Simpan"
    ''' <summary>
    ''' Calls sp_tub_brg_insert with a full parameter set in which only the code, name, combos,
    ''' unit, active flag, bl, rate, branch, description, expiry and kawasan come from the form; the
    ''' rest are fixed defaults.
    ''' </summary>
    Public Sub SaveNewRecord()
        dcn.SetCommand("sp_tub_brg_insert", CommandKind.StoredProcedure)
        dcn.AddParameter("@kd_brg", SqlDataType.varchar, Trim(_codeTextBox.Text), ParamDirection.Input, True)
        dcn.AddParameter("@barcode", SqlDataType.varchar, "", ParamDirection.Input, True)
        dcn.AddParameter("@nm_brg", SqlDataType.varchar, Trim(_nameTextBox.Text), ParamDirection.Input, True)
        dcn.AddParameter("@hrg_beli", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@hrg_jual1", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@hrg_jual2", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@hrg_jual3", SqlDataType.float, 0, ParamDirection.Input, True)
        ' The combos pass their displayed Text, not their SelectedValue, so whatever the user
        ' typed or picked is what gets stored.
        dcn.AddParameter("@kd_grp", SqlDataType.varchar, _groupComboBox.Text, ParamDirection.Input, True)
        dcn.AddParameter("@kd_sup", SqlDataType.varchar, "-", ParamDirection.Input, True)
        dcn.AddParameter("@kd_kat", SqlDataType.varchar, _categoryComboBox.Text, ParamDirection.Input, True)
        dcn.AddParameter("@sat1", SqlDataType.varchar, _typeComboBox.Text, ParamDirection.Input, True)
        dcn.AddParameter("@sat2", SqlDataType.varchar, _typeComboBox.Text, ParamDirection.Input, True)
        dcn.AddParameter("@isi1", SqlDataType.float, 1, ParamDirection.Input, True)
        dcn.AddParameter("@isi2", SqlDataType.float, 1, ParamDirection.Input, True)
        ' Val reads the leading number and gives 0 for empty or non-numeric text, e.g. "12.5"
        ' gives 12.5 and "abc" gives 0; the same value feeds both min and max.
        dcn.AddParameter("@stok_min", SqlDataType.float, Val(_unitTextBox.Text), ParamDirection.Input, True)
        dcn.AddParameter("@stok_max", SqlDataType.float, Val(_unitTextBox.Text), ParamDirection.Input, True)
        dcn.AddParameter("@sat3", SqlDataType.varchar, _typeComboBox.Text, ParamDirection.Input, True)
        dcn.AddParameter("@rak", SqlDataType.varchar, "", ParamDirection.Input, True)
        dcn.AddParameter("@gambar", SqlDataType.img, DBNull.Value, ParamDirection.Input, True)
        dcn.AddParameter("@diskon", SqlDataType.int, 0, ParamDirection.Input, True)
        dcn.AddParameter("@merk", SqlDataType.varchar, "", ParamDirection.Input, True)
        dcn.AddParameter("@aktif", SqlDataType.Bit, _activeCheckBox.Checked, ParamDirection.Input, True)
        dcn.AddParameter("@ket", SqlDataType.varchar, "", ParamDirection.Input, True)
        dcn.AddParameter("@ppn", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@jenis", SqlDataType.varchar, "B", ParamDirection.Input, True)
        ' bl comes from the hidden label filled by LoadSelectedRow, or from 0 after a reset; it is
        ' passed as a number through a varchar parameter.
        dcn.AddParameter("@bl", SqlDataType.varchar, Val(_hiddenRateLabel.Text), ParamDirection.Input, True)
        dcn.AddParameter("@status", SqlDataType.varchar, "1", ParamDirection.Input, True)
        dcn.AddParameter("@tarif", SqlDataType.float, Val(_rateTextBox.Text), ParamDirection.Input, True)
        dcn.AddParameter("@nilai1", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@nilai2", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@nilai3", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@nilai4", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@nilai5", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@nilai6", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@nilai7", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@nilai8", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@nilai9", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@kd_cbg", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        dcn.AddParameter("@deskripsi", SqlDataType.varchar, Trim(_descriptionTextBox.Text), ParamDirection.Input, True)
        ' The checked state decides the expiry: the picker's display text when checked, DBNull
        ' when unchecked.
        If _expiryPicker.Checked Then
            dcn.AddParameter("@tgl_exp", SqlDataType.DateTime, _expiryPicker.Text, ParamDirection.Input, True)
        Else
            dcn.AddParameter("@tgl_exp", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        dcn.AddParameter("@kawasan", SqlDataType.varchar, Trim(_remarksTextBox.Text), ParamDirection.Input, True)
        dcn.ExecuteCommand()
    End Sub
    Public Sub UpdateRecord()
        dcn.SetCommand("sp_tub_brg_update", CommandKind.StoredProcedure)
        dcn.AddParameter("@kd_brg", SqlDataType.varchar, Trim(_codeTextBox.Text), ParamDirection.Input, True)
        dcn.AddParameter("@barcode", SqlDataType.varchar, "", ParamDirection.Input, True)
        dcn.AddParameter("@nm_brg", SqlDataType.varchar, Trim(_nameTextBox.Text), ParamDirection.Input, True)
        dcn.AddParameter("@hrg_beli", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@hrg_jual1", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@hrg_jual2", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@hrg_jual3", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@kd_grp", SqlDataType.varchar, _groupComboBox.Text, ParamDirection.Input, True)
        dcn.AddParameter("@kd_sup", SqlDataType.varchar, "-", ParamDirection.Input, True)
        dcn.AddParameter("@kd_kat", SqlDataType.varchar, _categoryComboBox.Text, ParamDirection.Input, True)
        dcn.AddParameter("@sat1", SqlDataType.varchar, _typeComboBox.Text, ParamDirection.Input, True)
        dcn.AddParameter("@sat2", SqlDataType.varchar, _typeComboBox.Text, ParamDirection.Input, True)
        dcn.AddParameter("@isi1", SqlDataType.float, 1, ParamDirection.Input, True)
        dcn.AddParameter("@isi2", SqlDataType.float, 1, ParamDirection.Input, True)
        dcn.AddParameter("@stok_min", SqlDataType.float, Val(_unitTextBox.Text), ParamDirection.Input, True)
        dcn.AddParameter("@stok_max", SqlDataType.float, Val(_unitTextBox.Text), ParamDirection.Input, True)
        dcn.AddParameter("@sat3", SqlDataType.varchar, _typeComboBox.Text, ParamDirection.Input, True)
        dcn.AddParameter("@rak", SqlDataType.varchar, "", ParamDirection.Input, True)
        dcn.AddParameter("@gambar", SqlDataType.img, DBNull.Value, ParamDirection.Input, True)
        dcn.AddParameter("@diskon", SqlDataType.int, 0, ParamDirection.Input, True)
        dcn.AddParameter("@merk", SqlDataType.varchar, "", ParamDirection.Input, True)
        dcn.AddParameter("@aktif", SqlDataType.Bit, _activeCheckBox.Checked, ParamDirection.Input, True)
        dcn.AddParameter("@ket", SqlDataType.varchar, "", ParamDirection.Input, True)
        dcn.AddParameter("@ppn", SqlDataType.Doubl, 0, ParamDirection.Input, True)
        dcn.AddParameter("@jenis", SqlDataType.varchar, "B", ParamDirection.Input, True)
        dcn.AddParameter("@bl", SqlDataType.varchar, Val(_hiddenRateLabel.Text), ParamDirection.Input, True)
        dcn.AddParameter("@status", SqlDataType.varchar, "1", ParamDirection.Input, True)
        dcn.AddParameter("@tarif", SqlDataType.float, Val(_rateTextBox.Text), ParamDirection.Input, True)
        dcn.AddParameter("@nilai1", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@nilai2", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@nilai3", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@nilai4", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@nilai5", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@nilai6", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@nilai7", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@nilai8", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@nilai9", SqlDataType.float, 0, ParamDirection.Input, True)
        dcn.AddParameter("@kd_cbg", SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        dcn.AddParameter("@deskripsi", SqlDataType.varchar, Trim(_descriptionTextBox.Text), ParamDirection.Input, True)
        If _expiryPicker.Checked Then
            dcn.AddParameter("@tgl_exp", SqlDataType.DateTime, _expiryPicker.Text, ParamDirection.Input, True)
        Else
            dcn.AddParameter("@tgl_exp", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        dcn.AddParameter("@kawasan", SqlDataType.varchar, Trim(_remarksTextBox.Text), ParamDirection.Input, True)
        ' The row to update is chosen by this id, so the code itself can be changed during an
        ' edit.
        dcn.AddParameter("@id", SqlDataType.int, Val(_hiddenTotalLabel.Text), ParamDirection.Input, True)
        dcn.ExecuteCommand()
    End Sub
    ''' <summary>
    ''' Deletes by the id held in the hidden label; Val turns empty or non-numeric text into 0.
    ''' </summary>
    Public Sub DeleteRecord()
        sSql = "DELETE FROM tub_cntr WHERE id=" & Val(_hiddenTotalLabel.Text)
        dcn.ExecuteNonQuery(sSql)
    End Sub
    ''' <summary>
    ''' Reloads with the default filter rather than the last filter used, so a "show all" view is
    ''' replaced after saving.
    ''' </summary>
    Public Sub AfterSave()
        LoadGrid(AppSettings.DefaultFilter)
        ResetEditState()
    End Sub
    ''' <summary>
    ''' Same reload and reset as after a save, so the deleted row disappears and the form returns to
    ''' idle.
    ''' </summary>
    Public Sub AfterDelete()
        LoadGrid(AppSettings.DefaultFilter)
        ResetEditState()
    End Sub
    ''' <summary>
    ''' Returns True when another row of the current branch already has the typed code; the setting
    ''' bwbn = "Y" turns the check off.
    ''' </summary>
    Public Function IsCodeDuplicate() As Boolean
        If AppSettings.bwbn = "Y" Then
            Return False
        End If
        If iSm = 1 Then
            ' Add mode looks at every row of the branch, e.g. typing LO-00042 when it already
            ' exists returns LO-00042, which matches, so True.
            kdkt = dcn.byob("select No_LO from tub_cntr where No_LO='" & Replace(Trim(_codeTextBox.Text), "'", "''") & "' and kd_cbg=" & AppSettings.BranchNo)
            If Trim(_codeTextBox.Text) = kdkt Then
                Return True
            End If
            Return False
        End If
        ' Reached in edit mode; the row whose id is in the hidden label is excluded, so saving a
        ' record under its own code does not count as a duplicate.
        kdkt = dcn.byob("select No_LO from tub_cntr where id<>" & Val(_hiddenTotalLabel.Text) & " and No_LO='" & Replace(Trim(_codeTextBox.Text), "'", "''") & "' and kd_cbg=" & AppSettings.BranchNo)
        If Trim(_codeTextBox.Text) = kdkt Then
            Return True
        End If
        Return False
    End Function
#End Region
#Region "Tombol"
    Private Sub _addButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _addButton.Click
        ' Both checks must pass: the first passes for role index 0 or when HasAccess grants the right,
        ' the second needs CanAdd.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("B_Barn") Then
            MsgBox("Maaf anda tidak bisa menambah data", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Passing the role check is not enough; CanAdd for this master must also allow it.
        If Not AppSettings.CanAdd("Master_Van") Then
            MsgBox("Maaf anda tidak bisa menambah data ini", MsgBoxStyle.Information)
            Exit Sub
        End If
        Call EnterAddMode()
    End Sub

    ''' <summary>
    ''' Same two-step check as add: the role index or HasAccess first, then CanEdit.
    ''' </summary>
    Private Sub _editButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _editButton.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("Master_Van") Then
            MsgBox("Maaf anda tidak bisa mengubah data ini", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("Master_Van") Then
            MsgBox("Maaf anda tidak bisa mengubah data ini", MsgBoxStyle.Information)
            Exit Sub
        End If
        Call EnterEditMode()
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, focusing the control concerned: code,
    ''' name, the three combos, then duplicates.
    ''' </summary>
    Private Sub _saveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _saveButton.Click

        If Trim(_codeTextBox.Text) = "" Then
            MsgBox("Perhatian Kode kosong", MsgBoxStyle.Information)
            _codeTextBox.Focus()
            Exit Sub
        End If

        If Trim(_nameTextBox.Text) = "" Then
            MsgBox("perhatian Nama belum di isi", MsgBoxStyle.Information)
            _nameTextBox.Focus()
            Exit Sub
        End If

        ' SelectedIndex -1 means nothing was chosen from the list; Lookup_Enter usually preselects
        ' the first item when the combo is entered.
        If _groupComboBox.SelectedIndex = -1 Then
            MsgBox("Perhatian combo1 belum di isi", MsgBoxStyle.Information)
            _groupComboBox.Focus()
            Exit Sub
        End If

        If _categoryComboBox.SelectedIndex = -1 Then
            MsgBox("Perhatian combo2 belum di isi", MsgBoxStyle.Information)
            _categoryComboBox.Focus()
            Exit Sub
        End If

        If _typeComboBox.SelectedIndex = -1 Then
            MsgBox("Perhatian combo3 belum di isi", MsgBoxStyle.Information)
            _typeComboBox.Focus()
            Exit Sub
        End If


        ' The duplicate check runs only after all required fields are present, so it always sees a
        ' non-empty code.
        If IsCodeDuplicate() Then
            MsgBox("Nama Barang Sudah Ada, Gunakan Yang Lain", MsgBoxStyle.Critical)
            _codeTextBox.Focus()
            Exit Sub
        End If

        ' Only add mode inserts; edit mode, or any other value, goes to the update path.
        If iSm = 1 Then
            Call SaveNewRecord()
        Else
            Call UpdateRecord()
        End If
        Call AfterSave()
    End Sub

    ''' <summary>
    ''' Checks the role or access right, then CanDelete, then whether the row is referenced, and
    ''' only then asks the user to confirm.
    ''' </summary>
    Private Sub _deleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _deleteButton.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("B_Barn") Then
            MsgBox("Maaf anda tidak bisa menghapus", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanDelete("Master_Van") Then
            MsgBox("Maaf anda tidak bisa menghapus data ini", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Counts rows whose no_lo equals the numeric bl value, e.g. bl "7" gives no_lo='7'; any
        ' count above zero blocks the delete.
        sSql = "Select count(*) From tub_cntr where no_lo='" & Val(_hiddenRateLabel.Text) & "'"
        If dcn.byob(sSql) > 0 Then
            MsgBox("Maaf Barang Tidak Bisa Di Hapus", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Anda Yakin Menghapus Data Ini?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Call DeleteRecord()
            Call AfterDelete()
        End If
    End Sub

    Private Sub _cancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _cancelButton.Click
        Call CancelEdit()
    End Sub

    Private Sub _closeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _closeButton.Click
        Call CloseForm()
    End Sub

    ''' <summary>
    ''' An empty filter matches every row, although "Normal" branch mode still limits the list to
    ''' the current branch.
    ''' </summary>
    Private Sub _showAllButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _showAllButton.Click
        Call LoadGrid("")
    End Sub
#End Region

    ''' <summary>
    ''' Key handler shared by the three lookups: F2 checks the typed text and F5 rebinds the combo
    ''' with rows whose nm_ctr contains it.
    ''' </summary>
    Private Sub Lookup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _categoryComboBox.KeyDown, _groupComboBox.KeyDown, _typeComboBox.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                If Trim(sender.Text) = "" Then
                    MsgBox("Perhatian masih kosong: " & sender.Text, MsgBoxStyle.Information)
                    Exit Sub
                End If

                ' When LookupEntryExists returns False, the combo is reloaded from tub_ctr rows
                ' whose nm_ctr contains the text; this holds for whichever of the three combos
                ' raised the key.
                If Not AppSettings.LookupEntryExists(sender.Text, Trim(sender.Text)) Then
                    Call ExecuteSqlText(sender.Text, Trim(sender.Text))
                    MsgBox(sender.Text & " yang anda cari tidak ada", MsgBoxStyle.Information)
                    Call BindLookup(CType(sender, ComboBox), "select * from tub_ctr  where    nm_ctr like '%" & Replace(sender.Text, "'", "''") & "%'")
                    sender.Tag = True
                Else
                    MsgBox(sender.Text & " Tidak Terdaftar!!. Ubah Nama atau Daftar", MsgBoxStyle.Information)
                End If
            ' Rebinds without the F2 checks; the typed text is quoted the same way as in F2 before
            ' it goes into the LIKE pattern.
            Case Keys.F5
                Call BindLookup(CType(sender, ComboBox), "select * from tub_ctr where nm_ctr like '%" & Replace(sender.Text, "'", "''") & "%'")
                sender.Tag = True
        End Select

    End Sub

    ''' <summary>
    ''' Enter acts like Tab, moving focus to the next control in tab order.
    ''' </summary>
    Private Sub Input_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _nameTextBox.KeyPress, _codeTextBox.KeyPress, _categoryComboBox.KeyPress, _groupComboBox.KeyPress, _typeComboBox.KeyPress, _activeCheckBox.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{tab}")
        End If
    End Sub


    ''' <summary>
    ''' Allows digits as judged by IsNumericKey, one decimal point and backspace; Enter fills an
    ''' empty box with "0" and then tabs on.
    ''' </summary>
    Private Sub _unitTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _unitTextBox.KeyPress
        If e.KeyChar = Chr(13) Then


            If Trim(sender.Text) = "" Then sender.Text = "0"
            SendKeys.Send("{tab}")

        End If

        ' Backspace is never filtered, so the user can always delete.
        If e.KeyChar <> Chr(8) Then 'KOMA
            If Not sender.Text.Contains(".") Then tutf = False
            ' The first point is accepted without the IsNumericKey filter; a second point falls through to
            ' the filter below.
            If e.KeyChar = "."c And tutf = False Then tutf = True : Exit Sub
            ' Setting KeyChar to Chr(0) cancels the key, e.g. while typing "1.2.3" the second
            ' point reaches this filter.
            If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then e.KeyChar = Chr(0)
        End If

    End Sub

    ''' <summary>
    ''' Selects the first item on entry when nothing is selected, so the save check on SelectedIndex
    ''' passes for a combo the user has visited.
    ''' </summary>
    Private Sub Lookup_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _categoryComboBox.Enter, _groupComboBox.Enter, _typeComboBox.Enter
        If sender.Items.Count > 0 Then
            sender.Tag = True
            If sender.SelectedIndex = -1 Then
                sender.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the highlight that Input_Enter sets on the same two boxes.
    ''' </summary>
    Private Sub Input_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _nameTextBox.Leave, _unitTextBox.Leave
        sender.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Highlights the name and unit boxes while they have focus.
    ''' </summary>
    Private Sub Input_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _nameTextBox.Enter, _unitTextBox.Enter
        sender.BackColor = Color.Aquamarine
    End Sub

    ''' <summary>
    ''' Loads the clicked row and leaves only edit, delete and cancel usable; add and save wait
    ''' until the selection is dealt with.
    ''' </summary>
    Private Sub _gridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _gridView.Click
        If _gridView.GetSelectedRows.Length = 0 Then Exit Sub

        Call LoadSelectedRow()
        _cancelButton.Enabled = True
        _editButton.Enabled = True
        _deleteButton.Enabled = True
        _saveButton.Enabled = False
        _addButton.Enabled = False
    End Sub
    ''' <summary>
    ''' Loads the row and goes straight to edit mode, skipping the role check that the edit button
    ''' applies.
    ''' </summary>
    Private Sub _gridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _gridView.DoubleClick
        If _gridView.GetSelectedRows.Length = 0 Then Exit Sub

        Call LoadSelectedRow()
        ' Double-click goes straight to edit mode, so only CanEdit is checked here.
        If Not AppSettings.CanEdit("Master_Van") = True Then
            MsgBox("Maaf anda tidak bisa menghapus data ini", MsgBoxStyle.Information)
            Exit Sub
        Else
            Call EnterEditMode()
        End If

    End Sub

    ''' <summary>
    ''' F1 shows the focused row's id in a message box.
    ''' </summary>
    Private Sub _gridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _gridView.KeyDown
        If e.KeyCode = Keys.F1 Then MsgBox(_gridView.GetFocusedRowCellValue("id"), MsgBoxStyle.OkOnly)
    End Sub

    ''' <summary>
    ''' Mirrors the click handler so that moving through the grid with the keyboard keeps the detail
    ''' fields in step with the focused row.
    ''' </summary>
    Private Sub _gridView_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _gridView.KeyUp
        If _gridView.GetSelectedRows.Length = 0 Then Exit Sub

        Call LoadSelectedRow()
        _cancelButton.Enabled = True
        _editButton.Enabled = True
        _deleteButton.Enabled = True
        _saveButton.Enabled = False
        _addButton.Enabled = False
    End Sub
End Class

''' <summary>
''' Maintains one table of records through a DevExpress grid and an edit panel. The grid lists rows
''' from a stored-procedure call, and picking a row copies its cells into the panel. Buttons then
''' add, edit, delete, import or export records. The field lcid is the mode every handler shares: -1
''' idle, 1 adding, 0 editing. EnterAddMode and EnterEditMode set it, and the reset and cancel
''' routines return it to -1. Saving validates first, then calls InsertRecord or UpdateRecord
''' according to that mode, which pass the record id on to SaveTransaction; AfterSaveReset then
''' reloads the grid and clears the panel.
''' </summary>
Public Class RecordEntryForm
    ''' <summary>
    ''' Backing store for the grid. LoadGridData clears and refills it on every call, and its first
    ''' table's default view becomes the grid's data source, so any code holding that view sees the
    ''' refreshed rows.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' Filled only by LoadItemCombo; its first table's view is the list behind _itemCombo, whose
    ''' SelectedValue is later sent by InsertRecord and UpdateRecord.
    ''' </summary>
    Dim DS1 As New DataSet
    ''' <summary>
    ''' All database work on the form goes through this one instance. Stored-procedure calls are
    ''' built as PrepareCommand, then a run of AddParameter calls in a fixed order, then
    ''' ExecuteCommand, always back to back within one method.
    ''' </summary>
    Dim db As New DataAccess3
    ''' <summary>
    ''' Scratch command text shared by most methods. It is overwritten just before each use, so
    ''' after any call it only holds the last text that was sent.
    ''' </summary>
    Dim auto As String
    ''' <summary>
    ''' Edit mode shared by all handlers: -1 when nothing is being edited, 1 while adding, 0 while
    ''' editing. The save handler inserts only when it is 1, and SaveTransaction runs its extra
    ''' first command only when it is 0. _codeBox_TextChanged mirrors the code into the reference
    ''' box only when it is not -1.
    ''' </summary>
    Dim lcid As Integer = -1
    ''' <summary>
    ''' Holds the value fetched by IsDuplicateCode so it can be compared with the trimmed code text.
    ''' </summary>
    Dim akhir As String
    Dim no As String
    Dim notrans As Boolean = False
    Dim cari As String = ""

    ''' <summary>
    ''' Hides and renames grid columns by field name. The names must exist in the table bound by
    ''' LoadGridData, so this must run after that call, as ResetForm does; a missing column makes
    ''' the indexer return nothing and the property set fails.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        _dataGridView.Columns("Kd Kec").Visible = False
        _dataGridView.Columns("Nm Kec").Visible = False
        _dataGridView.Columns("Kd_Stat").Caption = "Kd Paroki"
        _dataGridView.Columns("Nama_Stat").Caption = "Nm Paroki"
        _dataGridView.Columns("Kd_Kasi").Visible = False
        _dataGridView.Columns("Nm_Kasi").Caption = "Nm Keuskupan"
        _dataGridView.Columns("Nm_Kasir").Caption = "PIC"
        _dataGridView.Columns("Nama_Kecil").Visible = False
        _dataGridView.Columns("Campro").Visible = False
        _dataGridView.Columns("Kd_Area").Visible = False
        _dataGridView.Columns("Nama_Area").Visible = False
        _dataGridView.Columns("Nm_Wilayah").Visible = False
        _dataGridView.Columns("Kodepos").Visible = False
        _dataGridView.Columns("Nopol").Visible = False
        _dataGridView.Columns("Target").Visible = False
        _dataGridView.Columns("Email").Visible = False
        _dataGridView.Columns("No Rekap").Visible = False
        _dataGridView.Columns("Nm Kel").Visible = False
        _dataGridView.Columns("Alamat").Visible = False
        _dataGridView.Columns("No Telp").Visible = False
        _dataGridView.Columns("Wilayah").Visible = False
        _dataGridView.Columns("Taf Stat").Visible = False
        _dataGridView.Columns("Tampil Promo").Visible = False
        _dataGridView.Columns("Artikel").Visible = False
        _dataGridView.Columns("Buletin").Visible = False
        _dataGridView.Columns("Kategori").Visible = False
        _dataGridView.Columns("Keterangan").Visible = False
        _dataGridView.Columns("Status").Visible = False
        _dataGridView.Columns("Kd Agama").Visible = False
        _dataGridView.Columns("Total Penduduk").Visible = False
    End Sub

    ''' <summary>
    ''' Builds a SQL filter fragment, passes it as one quoted argument of a stored-procedure call,
    ''' and binds the result to the grid. The branch restriction is added only for the "People
    ''' Filter" user level, while the Kecamatan LIKE filter from the reference box is always
    ''' appended. An empty reference box yields LIKE '%%', which matches any non-null value.
    ''' </summary>
    Public Sub LoadGridData(ByVal cari As String)
        Dim pencari As String = ""
        If AppSettings.UserLevel = "People Filter" Then
            pencari = pencari & " AND Kd_Kasi = '" & AppSettings.BranchId & "'"
        End If
        ' Quotes in the typed text are doubled once so they survive inside the LIKE literal. For
        ' example, O'Ne becomes '%O''Ne%'.
        pencari = pencari & " AND Kecamatan LIKE '%" & Replace(Trim(_referenceBox.Text), "'", "''") & "%'"
        ' Without this clear, the new query's rows would be appended to the previous result
        ' instead of replacing it.
        DS.Clear()

        ' The whole fragment has its quotes doubled again because it travels inside a quoted
        ' argument. For example, " AND Kecamatan LIKE '%O''Ne%'" is sent as " AND Kecamatan LIKE
        ' ''%O''''Ne%''", which the server reads back as the original fragment. The cari argument
        ' is placed between quotes as given.
        auto = "Tampil_Kecamatan 0,'" & cari & "','" & Replace(pencari, "'", "''") & "','KODE'"

        db.execute_query(auto, DS)
        _dataGrid.DataSource = DS.Tables(0).DefaultView
        ' Auto width is turned off so that BestFitColumns can size each column to its content
        ' instead of squeezing every column into the grid's width.
        _dataGridView.OptionsView.ColumnAutoWidth = False

        _dataGridView.BestFitColumns()
        ' The footer under Nama_Stat shows the number of rows currently in the grid.
        _dataGridView.Columns("Nama_Stat").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        _dataGridView.Columns("Total Penduduk").SummaryItem.DisplayFormat = "{0} "

    End Sub

    ''' <summary>
    ''' Reloads the item combo's list from DS1. InsertRecord and UpdateRecord read its
    ''' SelectedValue, and LoadSelectedRow sets that value from the row's Kd_Kasi cell.
    ''' </summary>
    Public Sub LoadItemCombo()
        DS1.Clear()
        auto = "SELECT COUNT(*) FROM CKPPH"
        db.execute_query(auto, DS1)
        _itemCombo.DataSource = DS1.Tables(0).DefaultView
        _itemCombo.DisplayMember = ""
        _itemCombo.ValueMember = ""
    End Sub

    ''' <summary>
    ''' Fills a plain combo with a leading "Pilih ..." item followed by the second column of each
    ''' row. The query must therefore return at least two columns. Items are appended rather than
    ''' replaced, so calling this twice on the same combo repeats every entry.
    ''' </summary>
    Public Sub FillComboFromQuery(ByVal cmb As ComboBox, ByVal str As String)

        Dim item As New DataSet
        item.Clear()
        auto = str
        db.execute_query(auto, item)
        cmb.Items.Add("Pilih ...")
        For i As Integer = 0 To item.Tables(0).Rows.Count - 1
            ' Column index 1 is the display text. Column 0 is not kept, so the combo carries text
            ' only and no key values.
            cmb.Items.Add(item.Tables(0).Rows(i)(1))
        Next
        item.Dispose()

    End Sub

    ''' <summary>
    ''' Inserts the panel's values through one stored-procedure call with a fixed ordered list.
    ''' Trimmed texts fill the slots the panel owns, and constants fill the rest. When a non-zero
    ''' price was entered, it then looks up the new record's id by trimmed item name and branch and
    ''' passes that id to SaveTransaction.
    ''' </summary>
    Public Sub InsertRecord()
        db.PrepareCommand("", CommandKind.StoredProcedure)
        db.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_codeBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_itemNameBox.Text), ParamDirection.Input, True)
        ' Passed untrimmed and as is. The save handler has already refused a SelectedIndex of -1
        ' before this point.
        db.AddParameter("", SqlDataType.int, _itemCombo.SelectedValue, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_descriptionBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_addressBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_groupCombo.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_nameBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_typeCombo.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_subTypeCombo.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_serialBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_noteBox.Text), ParamDirection.Input, True)
        ' Both date slots are always sent as database null from the panel, in insert and in update
        ' alike.
        db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_quantityBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_ownerBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_holderBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, _unitCombo.Text, ParamDirection.Input, True)
        ' The tail here is 0, False, branch id. UpdateRecord's tail puts the branch id before the
        ' bit and adds the record id, so the two lists must be changed separately.
        db.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.Bit, False, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        db.ExecuteCommand()
        ' Val reads a leading number and ignores the rest: "2500" gives 2500, "12abc" gives 12,
        ' and "" gives 0. An empty price therefore skips the transaction step entirely.
        If Val(_priceBox.Text) <> 0 Then
            ' The item name's quotes are doubled before it is embedded in the lookup text, and the
            ' branch id comes last.
            auto = "" & Replace(Trim(_itemNameBox.Text), "'", "''") & "" & AppSettings.BranchId
            SaveTransaction(CInt(db.ExecuteScalar(auto)))
        End If
    End Sub

    ''' <summary>
    ''' Joins the two parts into one command text and runs it without reading results. Nothing here
    ''' doubles quotes, so callers must escape the parts themselves.
    ''' </summary>
    Public Sub RunSqlText(ByVal part1 As String, ByVal part2 As String)
        auto = "" & part1 & "" & part2 & ""
        db.ExecuteNonQuery(auto)
    End Sub

    ''' <summary>
    ''' Updates the record whose id sits in _totalLabel, which LoadSelectedRow copies from the row's
    ''' Kd Kec cell. The leading slots match InsertRecord one for one, so a change to either list
    ''' normally needs the same change in the other.
    ''' </summary>
    Public Sub UpdateRecord()
        db.PrepareCommand("", CommandKind.StoredProcedure)
        db.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_codeBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_itemNameBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, _itemCombo.SelectedValue, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_descriptionBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_addressBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_groupCombo.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_nameBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_typeCombo.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_subTypeCombo.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_serialBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_noteBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_quantityBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_ownerBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(_holderBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, _unitCombo.Text, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.Bit, False, ParamDirection.Input, True)
        ' The record id travels last. Val turns "123" into 123, and an empty label into 0.
        db.AddParameter("", SqlDataType.int, Val(_totalLabel.Text), ParamDirection.Input, True)
        db.ExecuteCommand()
        ' Unlike InsertRecord, this always calls SaveTransaction, even for a zero price. Because
        ' lcid is 0 in edit mode, SaveTransaction's first command always runs here.
        SaveTransaction(CInt(Val(_totalLabel.Text)))
    End Sub

    ''' <summary>
    ''' Writes the price side of a record. The prefix comes from the AppSettings.RoleData row picked
    ''' by the session's current role index. In edit mode a first command is sent with that prefix
    ''' and the id, and then one of two price commands runs when the status text matches a case. A
    ''' status matching neither case sends no price command.
    ''' </summary>
    Public Sub SaveTransaction(ByVal recordId As Integer)
        ' The role combo's SelectedIndex is used as a row number. It must be within that table's
        ' row count, or the lookup throws.
        Dim prefix As String = CStr(AppSettings.RoleData.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)(""))
        ' Only edit mode (lcid 0) runs this step. InsertRecord calls this method while lcid is 1,
        ' so inserts skip it.
        If lcid = 0 Then
            auto = "" & prefix & "" & recordId
            db.ExecuteNonQuery(auto)
        End If
        Select Case _statusCombo.Text
            Case ""
                ' Math.Abs drops the sign, so a price of "-2500" and "2500" both send 2500. Val
                ' stops at the first non-numeric character.
                auto = "" & prefix & "" & recordId & "" & Math.Abs(Val(_priceBox.Text)) & ""
                db.ExecuteNonQuery(auto)
            Case "Non Aktif"
                auto = "" & prefix & "" & recordId & "" & Math.Abs(Val(_priceBox.Text)) & ""
                db.ExecuteNonQuery(auto)
        End Select
    End Sub

    ''' <summary>
    ''' Removes the record whose id is in _totalLabel. The delete handler checks permissions, checks
    ''' the usage count and asks for confirmation before calling this.
    ''' </summary>
    Public Sub DeleteRecord()
        auto = "" & Val(_totalLabel.Text)
        db.ExecuteNonQuery(auto)
    End Sub

    ''' <summary>
    ''' Puts the form into its idle state. The order matters: the grid must be reloaded before
    ''' ConfigureGridColumns can find its columns, and the saved layout is applied last, once the
    ''' columns exist.
    ''' </summary>
    Public Sub ResetForm()
        ' Setting index 0 requires the status combo to hold at least one item; otherwise WinForms
        ' throws.
        _statusCombo.SelectedIndex = 0
        LoadItemCombo()
        LoadGridData(AppSettings.DefaultFilter)
        ConfigureGridColumns()
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _dataGrid.Enabled = True
        ' The edit panel stays disabled until EnterAddMode or EnterEditMode enables it.
        _filterGroup.Enabled = False
        AppSettings.LoadGridLayout(_dataGridView, "")
    End Sub

    ''' <summary>
    ''' Opens the panel for a new record. The grid is disabled so its click handlers cannot load a
    ''' row over the fields being typed. Default type and sub-type are filled in, and lcid is set to
    ''' 1 last so that the save handler inserts.
    ''' </summary>
    Public Sub EnterAddMode()
        _filterGroup.Enabled = True
        _dataGrid.Enabled = False
        _addButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _codeBox.Focus()
        _subTypeCombo.Text = AppSettings.DefaultSubType
        _typeCombo.Text = AppSettings.DefaultType
        UpdateUnitOptions()
        ' Index 0 requires the item combo to have at least one item.
        _itemCombo.SelectedIndex = 0
        lcid = 1
    End Sub

    ''' <summary>
    ''' Opens the panel on the fields LoadSelectedRow already filled. No field is cleared. Setting
    ''' lcid to 0 makes the save handler update and turns on SaveTransaction's first command.
    ''' </summary>
    Public Sub EnterEditMode()
        _filterGroup.Enabled = True
        _dataGrid.Enabled = False
        _addButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        lcid = 0
        _codeBox.Focus()
    End Sub

    ''' <summary>
    ''' Returns to idle after a save, reloads the grid and empties the panel. lcid is reset only at
    ''' the end, so while _codeBox is cleared the old mode is still active. _codeBox_TextChanged
    ''' then also clears the reference box, which reloads the grid without a code filter.
    ''' </summary>
    Public Sub AfterSaveReset()
        LoadGridData(AppSettings.DefaultFilter)
        _filterGroup.Enabled = False
        _dataGrid.Enabled = True
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _addButton.Focus()
        _codeBox.Clear()
        _itemNameBox.Clear()
        _itemCombo.SelectedIndex = -1
        _descriptionBox.Clear()
        _addressBox.Clear()
        _nameBox.Clear()
        _ownerBox.Clear()
        _holderBox.Clear()
        ' Index 0 requires the unit combo to hold at least one item. The status combo is not
        ' touched here.
        _unitCombo.SelectedIndex = 0
        _serialBox.Clear()
        _noteBox.Clear()
        _quantityBox.Clear()
        _priceBox.Clear()
        lcid = -1
    End Sub

    ''' <summary>
    ''' Same steps as AfterSaveReset, so keep the two in step. Delete is only enabled outside add
    ''' and edit mode, where lcid is already -1, so clearing _codeBox here leaves the reference box
    ''' and its filter as they are.
    ''' </summary>
    Public Sub AfterDeleteReset()
        LoadGridData(AppSettings.DefaultFilter)
        _filterGroup.Enabled = False
        _dataGrid.Enabled = True
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _addButton.Focus()
        _codeBox.Clear()
        _itemNameBox.Clear()
        _itemCombo.SelectedIndex = -1
        _descriptionBox.Clear()
        _addressBox.Clear()
        _nameBox.Clear()
        _ownerBox.Clear()
        _holderBox.Clear()
        _unitCombo.SelectedIndex = 0
        _serialBox.Clear()
        _noteBox.Clear()
        _quantityBox.Clear()
        _priceBox.Clear()
        lcid = -1
    End Sub

    ''' <summary>
    ''' Leaves add or edit mode without saving and without reloading the grid. Setting lcid to -1
    ''' before the fields are cleared stops _codeBox_TextChanged from copying the empty code into
    ''' the reference box, so the grid keeps its current filter.
    ''' </summary>
    Public Sub CancelEdit()
        _filterGroup.Enabled = False
        _dataGrid.Enabled = True
        _addButton.Enabled = True
        _addButton.Focus()
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _cancelButton.Enabled = False
        _closeButton.Enabled = True
        lcid = -1
        _codeBox.Clear()
        _itemNameBox.Clear()
        _itemCombo.SelectedIndex = -1
        _descriptionBox.Clear()
        _addressBox.Clear()
        _nameBox.Clear()
        _ownerBox.Clear()
        _holderBox.Clear()
        _unitCombo.SelectedIndex = 0
        _serialBox.Clear()
        _noteBox.Clear()
        _quantityBox.Clear()
    End Sub

    ''' <summary>
    ''' Closes at once when idle; otherwise it asks before discarding the unsaved panel, and "No"
    ''' leaves the form open. AddOnOpen is reset either way, and the FormClosed handler resets it
    ''' again.
    ''' </summary>
    Public Sub CloseForm()
        If lcid = -1 Then
            Me.Close()
        ElseIf MsgBox("Apakah anda ingin batal simpan", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
        AppSettings.AddOnOpen = False
    End Sub

    ''' <summary>
    ''' Copies the focused grid row into the panel and _totalLabel. It then fetches price and status
    ''' with two lookups built from the role prefix and the row id. The guard skips negative row
    ''' handles, such as group rows, and empty selections. CStr throws on a database null, so each
    ''' cell read here must hold a value.
    ''' </summary>
    Public Sub LoadSelectedRow()
        If _dataGridView.FocusedRowHandle >= 0 AndAlso _dataGridView.SelectedRowsCount > 0 Then
            ' The Kd Kec value becomes the record id used by UpdateRecord, DeleteRecord,
            ' IsDuplicateCode and the delete usage check.
            _totalLabel.Text = CStr(_dataGridView.GetFocusedRowCellValue("Kd Kec"))
            _codeBox.Text = CStr(_dataGridView.GetFocusedRowCellValue(""))
            _itemNameBox.Text = CStr(_dataGridView.GetFocusedRowCellValue(""))
            _itemCombo.SelectedValue = _dataGridView.GetFocusedRowCellValue("Kd_Kasi")
            _descriptionBox.Text = CStr(_dataGridView.GetFocusedRowCellValue(""))
            _addressBox.Text = CStr(_dataGridView.GetFocusedRowCellValue(""))
            _groupCombo.Text = CStr(_dataGridView.GetFocusedRowCellValue(""))
            _nameBox.Text = CStr(_dataGridView.GetFocusedRowCellValue(""))
            _typeCombo.Text = CStr(_dataGridView.GetFocusedRowCellValue(""))
            _ownerBox.Text = CStr(_dataGridView.GetFocusedRowCellValue(""))
            _subTypeCombo.Text = CStr(_dataGridView.GetFocusedRowCellValue("mskcampro"))
            _holderBox.Text = CStr(_dataGridView.GetFocusedRowCellValue(""))
            _unitCombo.Text = CStr(_dataGridView.GetFocusedRowCellValue(""))
            _serialBox.Text = CStr(_dataGridView.GetFocusedRowCellValue(""))
            _quantityBox.Text = CStr(_dataGridView.GetFocusedRowCellValue(""))
            ' The prefix is read the same way as in SaveTransaction, so both use the same role
            ' row.
            Dim prefix As String = CStr(AppSettings.RoleData.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)(""))
            auto = "" & prefix & "" & Val(_totalLabel.Text)
            _priceBox.Text = CStr(db.ExecuteScalar(auto))
            auto = "" & prefix & "" & Val(_totalLabel.Text)
            _statusCombo.Text = CStr(db.ExecuteScalar(auto))
        End If
    End Sub

    ''' <summary>
    ''' Sets the unit text depending on whether the type combo matches AppSettings.DefaultType.
    ''' UCase on both sides makes the match ignore case, so "abc" and "ABC" count as equal.
    ''' </summary>
    Public Sub UpdateUnitOptions()
        If UCase(AppSettings.DefaultType) = UCase(_typeCombo.Text) Then
            _unitCombo.Text = ""
        Else
            _unitCombo.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Reports whether the typed code already exists. The check is skipped entirely when
    ''' AppSettings.DuplicateCheck matches the first test. In add mode the lookup uses code and
    ''' branch; in any other mode it also passes the current id from _totalLabel. A duplicate is
    ''' reported only when the lookup returns exactly the trimmed code.
    ''' </summary>
    Public Function IsDuplicateCode() As Boolean
        If AppSettings.DuplicateCheck = "" Then
            Return False
        End If
        If lcid = 1 Then
            ' The code's quotes are doubled before it is embedded, and the branch id comes last.
            akhir = CStr(db.ExecuteScalar("" & Replace(Trim(_codeBox.Text), "'", "''") & "" & AppSettings.BranchId))
            ' Example: code " A01 " is trimmed to "A01". A lookup returning "A01" gives True,
            ' while a lookup returning nothing converts to an empty string that never equals a
            ' non-empty code, giving False.
            If Trim(_codeBox.Text) = akhir Then
                Return True
            End If
            Return False
        End If
        akhir = CStr(db.ExecuteScalar("" & Val(_totalLabel.Text) & "" & Replace(Trim(_codeBox.Text), "'", "''") & "" & AppSettings.BranchId))
        If Trim(_codeBox.Text) = akhir Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Binds a combo to a query result, using the first column as the value and the second as the
    ''' display text. The query must return at least two columns. Unlike FillComboFromQuery, it
    ''' replaces the list rather than appending to it.
    ''' </summary>
    Public Sub FillLookupCombo(ByVal cmb As ComboBox, ByVal str As String)
        Dim item As New DataSet
        item.Clear()
        auto = str
        db.execute_query(auto, item)
        cmb.DataSource = item.Tables(0).DefaultView
        cmb.ValueMember = item.Tables(0).Columns(0).ToString()
        cmb.DisplayMember = item.Tables(0).Columns(1).ToString()
        item.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the group combo first, because binding it can raise its SelectedIndexChanged, which
    ''' loads the type and sub-type combos. It then resets the form and, when AppSettings.AddOnOpen
    ''' is set, goes straight into add mode. Last, it applies the configured letter casing to the
    ''' item name box.
    ''' </summary>
    Private Sub RecordEntryForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillLookupCombo(_groupCombo, "cmbFieldKodeKecamatan")
        _itemCombo.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        _itemCombo.AutoCompleteSource = AutoCompleteSource.ListItems
        ' Both branches call ResetForm first so the grid and combos are loaded before add mode
        ' reads them.
        If AppSettings.AddOnOpen Then
            ResetForm()
            EnterAddMode()
        Else
            ResetForm()
        End If
        ' UCase on the setting makes the match ignore case. A value matching neither case leaves
        ' the box's casing unchanged.
        Select Case UCase(AppSettings.TextCase)
            Case ""
                _itemNameBox.CharacterCasing = CharacterCasing.Upper
            Case ""
                _itemNameBox.CharacterCasing = CharacterCasing.Lower
        End Select
        _subTypeCombo.Text = ""
        AppSettings.LoadGridLayout(_dataGridView, "")
    End Sub

    Private Sub _addButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _addButton.Click
        ' Role index 0 skips the form-access requirement. Because VB's And does not short-circuit,
        ' HasFormAccess is still evaluated for that role; only its result is ignored.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasFormAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanAdd("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterAddMode()
    End Sub

    Private Sub _editButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _editButton.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasFormAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterEditMode()
    End Sub

    ''' <summary>
    ''' Validates in a fixed order: code, item name, item selection, serial length, status when a
    ''' price is set, duplicate code, type. The first failure shows a message, usually moves focus
    ''' to the field and stops. Only when every check passes does it insert or update according to
    ''' lcid and then reset the panel.
    ''' </summary>
    Private Sub _saveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _saveButton.Click
        If Trim(_codeBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            _codeBox.Focus()
            Exit Sub
        End If
        If Trim(_itemNameBox.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            _itemNameBox.Focus()
            Exit Sub
        End If
        If _itemCombo.SelectedIndex = -1 Or Trim(_itemCombo.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            _itemCombo.Focus()
            Exit Sub
        End If
        ' The serial is optional, but a non-empty one must be exactly 10 characters. The length is
        ' taken before trimming, so "1234567890" passes, "12345" fails, and " 123456789" with a
        ' leading space also passes.
        If Trim(_serialBox.Text) <> "" And Not (Trim(_serialBox.Text.Length) = 10) Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Status is required only when Val of the price is non-zero, matching the cases where
        ' SaveTransaction writes a price.
        If Val(_priceBox.Text) <> 0 AndAlso (_statusCombo.SelectedIndex = -1 Or Trim(_statusCombo.Text) = "") Then
            MsgBox("", MsgBoxStyle.Information)
            _statusCombo.Focus()
            Exit Sub
        End If
        If IsDuplicateCode() Then
            MsgBox("", MsgBoxStyle.Critical)
            _codeBox.Focus()
            Exit Sub
        End If
        If Trim(_typeCombo.Text) = "" Then
            MsgBox("", MsgBoxStyle.Information)
            _typeCombo.Focus()
            Exit Sub
        End If
        ' Only mode 1 inserts; every other value updates the record whose id is in _totalLabel.
        If lcid = 1 Then
            InsertRecord()
        Else
            UpdateRecord()
        End If
        AfterSaveReset()
    End Sub

    ''' <summary>
    ''' Checks permissions like the edit button, then blocks deletion when a usage count for the
    ''' current id is above zero. Only after the user confirms does it delete and return to idle.
    ''' </summary>
    Private Sub _deleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _deleteButton.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasFormAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanDelete("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        auto = "" & Val(_totalLabel.Text) & ""
        ' Any positive count stops the delete before the confirmation question is shown.
        If db.ExecuteScalar(auto) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DeleteRecord()
            AfterDeleteReset()
        End If
    End Sub

    Private Sub _cancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _cancelButton.Click
        CancelEdit()
    End Sub

    Private Sub _closeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _closeButton.Click
        CloseForm()
    End Sub

    ''' <summary>
    ''' Shared focus highlight for the panel's text boxes. sender is late-bound, so BackColor is
    ''' resolved at run time. The Leave handler below restores white.
    ''' </summary>
    Private Sub TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _noteBox.Enter, _serialBox.Enter, _nameBox.Enter, _addressBox.Enter, _descriptionBox.Enter, _itemNameBox.Enter, _quantityBox.Enter, _ownerBox.Enter, _priceBox.Enter, _holderBox.Enter, _codeBox.Enter
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _noteBox.Leave, _serialBox.Leave, _nameBox.Leave, _addressBox.Leave, _descriptionBox.Leave, _itemNameBox.Leave, _quantityBox.Leave, _ownerBox.Leave, _priceBox.Leave, _holderBox.Leave, _codeBox.Leave
        sender.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Selecting a row loads it and switches to the row-selected state: edit, delete and cancel are
    ''' on; add and save are off until cancel or a reset. The KeyUp handler repeats this so that
    ''' arrow-key navigation loads rows too.
    ''' </summary>
    Private Sub _dataGridView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _dataGridView.Click
        If _dataGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            _cancelButton.Enabled = True
            _editButton.Enabled = True
            _deleteButton.Enabled = True
            _saveButton.Enabled = False
            _addButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Loads the row and goes straight into edit mode when CanEdit allows it. The fields stay
    ''' loaded even when edit is refused.
    ''' </summary>
    Private Sub _dataGridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _dataGridView.DoubleClick
        If _dataGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            If Not AppSettings.CanEdit("") Then
                MsgBox("", MsgBoxStyle.Information)
                Exit Sub
            End If
            EnterEditMode()
        End If
    End Sub

    Private Sub _dataGridView_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _dataGridView.KeyUp
        If _dataGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRow()
            _cancelButton.Enabled = True
            _editButton.Enabled = True
            _deleteButton.Enabled = True
            _saveButton.Enabled = False
            _addButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter in these combos sends a keystroke through SendKeys only when a non-empty item is
    ''' selected. An empty or unselected combo therefore keeps the focus.
    ''' </summary>
    Private Sub ListCombo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _itemCombo.KeyPress, _statusCombo.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) AndAlso Not (sender.SelectedIndex = -1 Or Trim(sender.Text) = "") Then
            SendKeys.Send("")
        End If
    End Sub

    ''' <summary>
    ''' Enter in these fields sends a keystroke through SendKeys; every other key is passed through
    ''' unchanged.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _noteBox.KeyPress, _nameBox.KeyPress, _addressBox.KeyPress, _descriptionBox.KeyPress, _itemNameBox.KeyPress, _ownerBox.KeyPress, _priceBox.KeyPress, _unitCombo.KeyPress, _holderBox.KeyPress, _codeBox.KeyPress, _typeCombo.KeyPress, _subTypeCombo.KeyPress, _groupCombo.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("")
        End If
    End Sub

    Private Sub NumberBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _serialBox.KeyPress, _quantityBox.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("")
        End If
        ' Backspace is always allowed. Any other key passes only when AppSettings.KeyPressInput
        ' accepts its character code, and setting KeyChar to character 0 discards the keystroke.
        If e.KeyChar <> ChrW(Keys.Back) AndAlso Not AppSettings.KeyPressInput(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Opens the drop-down on entry and selects the first item when nothing is selected. Empty
    ''' lists are left alone because of the count test.
    ''' </summary>
    Private Sub ListCombo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _itemCombo.Enter, _unitCombo.Enter, _statusCombo.Enter
        sender.DroppedDown = True
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Exports the grid as it is shown to an xlsx file chosen by the user, as a single file written
    ''' page by page. Cancelling the dialog exits without writing anything.
    ''' </summary>
    Private Sub _exportMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _exportMenuItem.Click
        Dim save As New SaveFileDialog
        save.Filter = ""
        If save.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim options As New DevExpress.XtraPrinting.XlsxExportOptions
        options.ExportMode = DevExpress.XtraPrinting.XlsxExportMode.SingleFilePageByPage
        _dataGridView.ExportToXlsx(save.FileName, options)
    End Sub

    ''' <summary>
    ''' Shows a notice, asks for confirmation, then opens the file dialog. The actual import runs in
    ''' the dialog's FileOk handler.
    ''' </summary>
    Private Sub _importMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _importMenuItem.Click
        MsgBox("", MsgBoxStyle.Information)
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            _importDialog.Filter = ""
            _importDialog.FileName = ""
            _importDialog.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Imports rows from the chosen file. Column 0 is an action flag: blank rows are skipped, 0
    ''' inserts, and any value above 0 updates the record with that id. Column 5 is never read.
    ''' Columns 16 and 17 are dates, where an empty cell becomes a database null. At the end, the
    ''' number of inserted and updated rows is shown.
    ''' </summary>
    Private Sub _importDialog_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _importDialog.FileOk
        Dim item As New DataSet
        item.Clear()
        db.ImportQuery("", item, "" & _importDialog.FileName & "")
        Dim inserted As Integer = 0
        Dim updated As Integer = 0
        ' Every null cell is turned into an empty string first, so the later Trim and equality
        ' tests never meet a database null.
        For i As Integer = 0 To item.Tables(0).Rows.Count - 1
            For j As Integer = 0 To item.Tables(0).Columns.Count - 1
                If IsDBNull(item.Tables(0).Rows(i)(j)) Then
                    item.Tables(0).Rows(i)(j) = ""
                End If
            Next
        Next
        For k As Integer = 0 To item.Tables(0).Rows.Count - 1
            Dim flag As Object = item.Tables(0).Rows(k)(0)
            If Trim(flag) = "" Then Continue For
            ' The flag is compared late-bound: "0" inserts, "17" updates id 17, and "-3" is
            ' skipped by both tests. A non-numeric flag throws here and stops the import, and rows
            ' already sent stay written.
            If flag = 0 Then
                db.PrepareCommand("", CommandKind.StoredProcedure)
                db.AddParameter("", SqlDataType.int, item.Tables(0).Rows(k)(1), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(2), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(3), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.int, item.Tables(0).Rows(k)(4), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(6), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(7), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(8), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(9), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(10), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(11), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(12), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(13), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(14), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(15), ParamDirection.Input, True)
                If item.Tables(0).Rows(k)(16) = "" Then
                    db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    db.AddParameter("", SqlDataType.DateTime, item.Tables(0).Rows(k)(16), ParamDirection.Input, True)
                End If
                If item.Tables(0).Rows(k)(17) = "" Then
                    db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    db.AddParameter("", SqlDataType.DateTime, item.Tables(0).Rows(k)(17), ParamDirection.Input, True)
                End If
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(18), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(19), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(20), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(21), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(22), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(23), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(24), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(25), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(26), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(27), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(28), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(29), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(30), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(31), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(32), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(33), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(34), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.int, item.Tables(0).Rows(k)(35), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
                db.ExecuteCommand()
                inserted = inserted + 1
            ElseIf flag > 0 Then
                db.PrepareCommand("", CommandKind.StoredProcedure)
                db.AddParameter("", SqlDataType.int, item.Tables(0).Rows(k)(1), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(2), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(3), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.int, item.Tables(0).Rows(k)(4), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(6), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(7), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(8), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(9), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(10), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(11), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(12), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(13), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(14), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(15), ParamDirection.Input, True)
                If item.Tables(0).Rows(k)(16) = "" Then
                    db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    db.AddParameter("", SqlDataType.DateTime, item.Tables(0).Rows(k)(16), ParamDirection.Input, True)
                End If
                If item.Tables(0).Rows(k)(17) = "" Then
                    db.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    db.AddParameter("", SqlDataType.DateTime, item.Tables(0).Rows(k)(17), ParamDirection.Input, True)
                End If
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(18), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(19), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(20), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(21), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(22), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(23), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(24), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(25), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(26), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(27), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(28), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(29), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(30), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(31), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(32), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(33), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.varchar, item.Tables(0).Rows(k)(34), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.int, item.Tables(0).Rows(k)(35), ParamDirection.Input, True)
                db.AddParameter("", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
                ' The flag value goes last as the id of the record to update; the other slots
                ' match the insert call above.
                db.AddParameter("", SqlDataType.int, item.Tables(0).Rows(k)(0), ParamDirection.Input, True)
                db.ExecuteCommand()
                updated = updated + 1
            End If
        Next
        MsgBox("" & inserted & "" & updated, MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Has the shape of a Validating handler and only recomputes the unit text through
    ''' UpdateUnitOptions. It never sets e.Cancel, so focus is never held back.
    ''' </summary>
    Private Sub RefreshUnitOnValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        UpdateUnitOptions()
    End Sub

    ''' <summary>
    ''' Reloads with an empty search argument. The reference-box filter still applies, because
    ''' LoadGridData always reads that box.
    ''' </summary>
    Private Sub _refreshButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _refreshButton.Click
        LoadGridData("")
    End Sub

    ''' <summary>
    ''' F1 shows the focused row's value from one column in a message box.
    ''' </summary>
    Private Sub _dataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _dataGridView.KeyDown
        If e.KeyCode = Keys.F1 Then
            MsgBox(_dataGridView.GetFocusedRowCellValue(""), MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub _layoutMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _layoutMenuItem.Click
        AppSettings.ResetGridLayout(_dataGridView, "", Me)
    End Sub

    ''' <summary>
    ''' Bound to FormClosed despite its name. It resets AddOnOpen so the next opening starts idle,
    ''' then disposes the form.
    ''' </summary>
    Private Sub RecordEntryForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        AppSettings.AddOnOpen = False
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' While adding or editing, each change to the code is copied into the reference box, whose
    ''' handler reloads the grid. For example, typing "A0" filters the grid to Kecamatan LIKE
    ''' '%A0%', so similar existing codes show up as the user types.
    ''' </summary>
    Private Sub _codeBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _codeBox.TextChanged
        If lcid <> -1 Then
            _referenceBox.Text = _codeBox.Text
        End If
    End Sub

    ''' <summary>
    ''' Every change to the reference box, whether typed or copied from the code box, reloads the
    ''' grid immediately.
    ''' </summary>
    Private Sub _referenceBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _referenceBox.TextChanged
        LoadGridData("")
    End Sub

    ''' <summary>
    ''' Refills the type and sub-type combos from the selected group. The group's displayed text is
    ''' appended to each query name, followed by a closing quote.
    ''' </summary>
    Private Sub _groupCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _groupCombo.SelectedIndexChanged
        FillLookupCombo(_typeCombo, "cmbFieldCampro" & _groupCombo.Text & "'")
        FillLookupCombo(_subTypeCombo, "cmbFieldParoki" & _groupCombo.Text & "'")
    End Sub

    ''' <summary>
    ''' Same behaviour as ListCombo_Enter in the opposite order: it selects the first item when
    ''' nothing is selected and then opens the list.
    ''' </summary>
    Private Sub LookupCombo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _typeCombo.Enter, _subTypeCombo.Enter, _groupCombo.Enter
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
        sender.DroppedDown = True
    End Sub
End Class

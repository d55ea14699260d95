''' <summary>
''' Maintains rows of a records table through a DevExpress grid and an entry panel, and sends every
''' query and stored-procedure call through one data-access object. The form moves between three
''' states held in Status: browse (-1), add (1) and edit (0). ShowBrowseMode, ShowAddMode,
''' ShowEditMode and ClearInputs set the buttons and panels for each state, and the save handler
''' picks insert or update from Status. Selecting a grid row copies its cells into the entry
''' controls and hidden labels, and those labels, not the grid, supply the IDs that insert, update
''' and delete send to the database. Lookup text boxes open modal search forms, passing the search
''' kind and first typed character through shared AppSettings fields.
''' </summary>
Public Class RecordsForm3

#Region "BIẾN"
    ''' <summary>
    ''' Holds the grid's data between reloads. LoadGridData clears it and refills it, and the grid
    ''' binds to the default view of its first table, so this same DataSet instance stays bound for
    ''' the form's lifetime.
    ''' </summary>
    Dim dtb As DataSet = New DataSet
    ''' <summary>
    ''' Shared data-access helper used by every method. SaveNewRecord and UpdateRecord call
    ''' SetCommand, then AddParam once per parameter, then ExecCommand, in that order.
    ''' </summary>
    Dim CSQL As New DataAccess3
    ''' <summary>
    ''' Scratch text for the most recent SQL statement; each method overwrites it right before use,
    ''' so its value carries no meaning between calls.
    ''' </summary>
    Dim SQLQuery As String
    ''' <summary>
    ''' Form state read by the save, close and lookup handlers: -1 on load or after clearing, 1 in
    ''' add mode, 0 in edit mode. Save inserts only at 1 and updates otherwise, ConfirmClose skips
    ''' its prompt only at -1, and lookup boxes open their search form on focus only at 1.
    ''' </summary>
    Dim Status As Integer = -1
    Dim GuidCombox As Boolean = False
#End Region

#Region "ComBox"
    ''' <summary>
    ''' Binds a combo to a query result, with the first column as the value member and the second as
    ''' the display member, so the query must return at least two columns in that order. For
    ''' example, SELECT ID, Name takes values from ID and visible text from Name.
    ''' </summary>
    Public Sub BindLookup(ByVal cbo As ComboBox, ByVal SQL As String)
        Dim ds As DataSet = New DataSet
        ds.Clear()
        SQLQuery = SQL
        CSQL.ExecSQL_Data(SQLQuery, ds)
        cbo.DataSource = ds.Tables(0).DefaultView
        cbo.ValueMember = ds.Tables(0).Columns(0).ToString
        cbo.DisplayMember = ds.Tables(0).Columns(1).ToString
        ds.Dispose()
    End Sub

    ''' <summary>
    ''' Fills a combo with plain text items instead of binding. A blank entry comes first, then
    ''' column 1 of each row, so index 0 is the blank and row i appears at index i + 1. Only display
    ''' text is kept; the first column is not stored.
    ''' </summary>
    Public Sub LoadComboItems(ByVal cbo As ComboBox, ByVal SQL As String)
        Dim ds As DataSet = New DataSet
        ds.Clear()
        SQLQuery = SQL
        CSQL.ExecSQL_Data(SQLQuery, ds)
        cbo.Items.Clear()
        cbo.Items.Add("")
        For i = 0 To CInt(ds.Tables(0).Rows.Count) - 1
            cbo.Items.Add(ds.Tables(0).Rows(i).Item(1))
        Next i
        ds.Dispose()
    End Sub
#End Region

    ''' <summary>
    ''' Hides key columns and sets Vietnamese captions on the rest. Columns are looked up by field
    ''' name, so every name here must be returned by vw_Records, and the grid must already be bound,
    ''' which is why ShowBrowseMode calls this after LoadGridData.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        _recordsView.Columns("ID").Visible = False
        _recordsView.Columns("TypeID").Visible = False
        _recordsView.Columns("RecordDate").Caption = "Ngày"
        _recordsView.Columns("RecordType").Caption = "Loại"
        ' This hidden column carries the linked object's key; LoadSelectedRecord copies it into
        ' _keyLabel.
        _recordsView.Columns("8 ký tự").Visible = False
        _recordsView.Columns("Code").Caption = "Mã"
        _recordsView.Columns("FullName").Caption = "Họ tên"
        _recordsView.Columns("Amount").Caption = "Số tiền"
        _recordsView.Columns("Status").Caption = "Trạng thái"
        _recordsView.Columns("RefID").Visible = False
        _recordsView.Columns("MiddleID").Visible = False
        _recordsView.Columns("BottomID").Visible = False
        _recordsView.Columns("BalanceID").Visible = False
        _recordsView.Columns("Balance").Caption = "Số dư"
        _recordsView.Columns("DocNumber").Caption = "Số chứng từ"
        _recordsView.Columns("Zone").Caption = "Zone"
        _recordsView.Columns("Category").Caption = "Nhóm"
        _recordsView.Columns("Description").Caption = "Diễn giải"
    End Sub

    ''' <summary>
    ''' Reloads the grid from vw_Records for the range in the two date pickers, both ends inclusive,
    ''' ordered by date. Filter is spliced in right after WHERE 1 = 1, so it must be empty or start
    ''' with AND. For example, " AND Status = 'X'" yields WHERE 1 = 1 AND Status = 'X' AND
    ''' RecordDate &gt;= ...
    ''' </summary>
    Public Sub LoadGridData(ByVal Filter As String)
        dtb.Clear()
        SQLQuery = "SELECT * FROM vw_Records WHERE 1 = 1 " & Filter & " AND RecordDate >= '" & Format(_fromDatePicker.Value, AppSettings.SqlDateFormat) & "' AND RecordDate <= '" & Format(_toDatePicker.Value, AppSettings.SqlDateFormat) & "' ORDER BY RecordDate"
        CSQL.ExecSQL_Data(SQLQuery, dtb)
        _recordsGrid.DataSource = dtb.Tables(0).DefaultView
        ' Auto width is switched off before BestFitColumns so each column keeps its fitted width
        ' and the grid scrolls horizontally instead of squeezing columns into the visible area.
        _recordsView.OptionsView.ColumnAutoWidth = False
        _recordsView.BestFitColumns()
        ' The DocNumber footer counts rows. The Balance footer uses thousands separators and no
        ' decimals, e.g. 1234567.4 shows as 1,234,567 under a culture that groups with commas.
        _recordsView.Columns("DocNumber").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        _recordsView.Columns("Balance").SummaryItem.DisplayFormat = "{0:n0}"
    End Sub

    ''' <summary>
    ''' Inserts a record through sp_Records_Insert from the entry controls, then reads back the new
    ''' row's ID and key and marks the linked object as in use. ID labels pass through Val, so an
    ''' empty or non-numeric label becomes 0 and text like "12x" becomes 12.
    ''' </summary>
    Public Sub SaveNewRecord()
        CSQL.SetCommand("sp_Records_Insert", CommandKind.StoredProcedure)
        CSQL.AddParam("@RecordDate", SqlDataType.DateTime, Format(_datePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        CSQL.AddParam("@RecordType", SqlDataType.varchar, _typeCombo.Text, ParamDirection.Input, True)
        CSQL.AddParam("@KeyID", SqlDataType.int, Val(_keyLabel.Text), ParamDirection.Input, True)
        CSQL.AddParam("@RefID", SqlDataType.int, Val(_leftTopLabel.Text), ParamDirection.Input, True)
        CSQL.AddParam("@MiddleID", SqlDataType.int, Val(_leftMiddleLabel.Text), ParamDirection.Input, True)
        CSQL.AddParam("@BottomID", SqlDataType.int, Val(_leftBottomLabel.Text), ParamDirection.Input, True)
        CSQL.AddParam("@BalanceID", SqlDataType.int, Val(_balanceLabel.Text), ParamDirection.Input, True)
        CSQL.AddParam("@Amount", SqlDataType.float, Val(_amountTextBox.Text), ParamDirection.Input, True)
        CSQL.AddParam("@Status", SqlDataType.varchar, _statusCombo.Text, ParamDirection.Input, True)
        CSQL.AddParam("@Description", SqlDataType.varchar, Trim(_descriptionTextBox.Text), ParamDirection.Input, True)
        CSQL.ExecCommand()
        ' The largest ID in Records is taken as the row just inserted. It is stored in
        ' _statusLabel, which serves as the current record ID for later updates and deletes.
        SQLQuery = "SELECT MAX(ID) FROM Records"
        _statusLabel.Text = CStr(CSQL.ExecSQL_Scalar(SQLQuery))
        ' Reads the KeyID back from that row so the InUse update below uses the value the database
        ' stored.
        SQLQuery = "SELECT KeyID FROM Records WHERE ID = " & Val(_statusLabel.Text)
        _keyLabel.Text = CStr(CSQL.ExecSQL_Scalar(SQLQuery))
        ' Chooses the linked table from the record type's display text. DeleteRecord holds the
        ' same type-to-table mapping and sets the flag back to 0, so both lists must change
        ' together. A type not listed leaves every table untouched. Example: for the type mapped
        ' to Customers with _keyLabel "42", this runs UPDATE Customers SET InUse = 1 WHERE ID =
        ' 42.
        Select Case _typeCombo.Text
            Case "CA018 - CCC"
                SQLQuery = "UPDATE Customers SET InUse = 1 WHERE ID = " & Val(_keyLabel.Text)
                CSQL.ExecSQL_NonQuery(SQLQuery)
            Case "CA018 - ZCC"
                SQLQuery = "UPDATE Suppliers SET InUse = 1 WHERE ID = " & Val(_keyLabel.Text)
                CSQL.ExecSQL_NonQuery(SQLQuery)
            Case "CA018 - G7"
                SQLQuery = "UPDATE Employees SET InUse = 1 WHERE ID = " & Val(_keyLabel.Text)
                CSQL.ExecSQL_NonQuery(SQLQuery)
            Case "Nội bộ"
                SQLQuery = "UPDATE Branches SET InUse = 1 WHERE ID = " & Val(_keyLabel.Text)
                CSQL.ExecSQL_NonQuery(SQLQuery)
            Case "VINAXE-LONG BINH"
                SQLQuery = "UPDATE Vehicles SET InUse = 1 WHERE ID = " & Val(_keyLabel.Text)
                CSQL.ExecSQL_NonQuery(SQLQuery)
            Case "VINAXE-TAY NINH"
                SQLQuery = "UPDATE Drivers SET InUse = 1 WHERE ID = " & Val(_keyLabel.Text)
                CSQL.ExecSQL_NonQuery(SQLQuery)
            Case "ABC"
                SQLQuery = "UPDATE Banks SET InUse = 1 WHERE ID = " & Val(_keyLabel.Text)
                CSQL.ExecSQL_NonQuery(SQLQuery)
            Case "ULT - Công nợ phải trả"
                SQLQuery = "UPDATE Accounts SET InUse = 1 WHERE ID = " & Val(_keyLabel.Text)
                CSQL.ExecSQL_NonQuery(SQLQuery)
            Case "VINAXE-NHA TRANG"
                SQLQuery = "UPDATE Partners SET InUse = 1 WHERE ID = " & Val(_keyLabel.Text)
                CSQL.ExecSQL_NonQuery(SQLQuery)
        End Select
    End Sub

    Public Sub UpdateRecord()
        CSQL.SetCommand("sp_Records_Update", CommandKind.StoredProcedure)
        CSQL.AddParam("@RecordDate", SqlDataType.DateTime, Format(_datePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        CSQL.AddParam("@RecordType", SqlDataType.varchar, _typeCombo.Text, ParamDirection.Input, True)
        CSQL.AddParam("@KeyID", SqlDataType.int, Val(_keyLabel.Text), ParamDirection.Input, True)
        CSQL.AddParam("@RefID", SqlDataType.int, Val(_leftTopLabel.Text), ParamDirection.Input, True)
        CSQL.AddParam("@MiddleID", SqlDataType.int, Val(_leftMiddleLabel.Text), ParamDirection.Input, True)
        CSQL.AddParam("@BottomID", SqlDataType.int, Val(_leftBottomLabel.Text), ParamDirection.Input, True)
        CSQL.AddParam("@BalanceID", SqlDataType.int, Val(_balanceLabel.Text), ParamDirection.Input, True)
        CSQL.AddParam("@Amount", SqlDataType.float, Val(_amountTextBox.Text), ParamDirection.Input, True)
        CSQL.AddParam("@Status", SqlDataType.varchar, _statusCombo.Text, ParamDirection.Input, True)
        CSQL.AddParam("@Description", SqlDataType.varchar, Trim(_descriptionTextBox.Text), ParamDirection.Input, True)
        ' _statusLabel carries the record ID, not a status; LoadSelectedRecord or SaveNewRecord
        ' fills it.
        CSQL.AddParam("@ID", SqlDataType.int, Val(_statusLabel.Text), ParamDirection.Input, True)
        CSQL.ExecCommand()
    End Sub

    ''' <summary>
    ''' Deletes the current record by the ID in _statusLabel after clearing the InUse flag of its
    ''' linked object. The flag's table comes from _typeCombo's text, while the guard below reads
    ''' the type from the focused grid row; both hold the same value when the record was loaded by
    ''' selecting that row.
    ''' </summary>
    Public Sub DeleteRecord()
        ' For the type that maps to Suppliers, deletion is refused when any Records row has RefID
        ' equal to _leftTopLabel. With one or more matches the method exits before any table is
        ' changed.
        If _recordsView.GetFocusedRowCellValue("RecordType") = "CA018 - ZCC" Then
            SQLQuery = "SELECT COUNT(*) FROM Records WHERE RefID = " & Val(_leftTopLabel.Text)
            If CInt(CSQL.ExecSQL_Scalar(SQLQuery)) >= 1 Then
                MsgBox("Bản ghi đang được sử dụng, không thể xóa!", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If
        Select Case _typeCombo.Text
            Case "CA018 - CCC"
                SQLQuery = "UPDATE Customers SET InUse = 0 WHERE ID = " & Val(_keyLabel.Text)
                CSQL.ExecSQL_NonQuery(SQLQuery)
            Case "CA018 - ZCC"
                SQLQuery = "UPDATE Suppliers SET InUse = 0 WHERE ID = " & Val(_keyLabel.Text)
                CSQL.ExecSQL_NonQuery(SQLQuery)
            Case "CA018 - G7"
                SQLQuery = "UPDATE Employees SET InUse = 0 WHERE ID = " & Val(_keyLabel.Text)
                CSQL.ExecSQL_NonQuery(SQLQuery)
            Case "Nội bộ"
                SQLQuery = "UPDATE Branches SET InUse = 0 WHERE ID = " & Val(_keyLabel.Text)
                CSQL.ExecSQL_NonQuery(SQLQuery)
            Case "VINAXE-LONG BINH"
                SQLQuery = "UPDATE Vehicles SET InUse = 0 WHERE ID = " & Val(_keyLabel.Text)
                CSQL.ExecSQL_NonQuery(SQLQuery)
            Case "VINAXE-TAY NINH"
                SQLQuery = "UPDATE Drivers SET InUse = 0 WHERE ID = " & Val(_keyLabel.Text)
                CSQL.ExecSQL_NonQuery(SQLQuery)
            Case "ABC"
                SQLQuery = "UPDATE Banks SET InUse = 0 WHERE ID = " & Val(_keyLabel.Text)
                CSQL.ExecSQL_NonQuery(SQLQuery)
            Case "ULT - Công nợ phải trả"
                SQLQuery = "UPDATE Accounts SET InUse = 0 WHERE ID = " & Val(_keyLabel.Text)
                CSQL.ExecSQL_NonQuery(SQLQuery)
            Case "VINAXE-NHA TRANG"
                SQLQuery = "UPDATE Partners SET InUse = 0 WHERE ID = " & Val(_keyLabel.Text)
                CSQL.ExecSQL_NonQuery(SQLQuery)
        End Select
        ' The record row is removed last, after the flag update, using the ID that
        ' LoadSelectedRecord placed in _statusLabel.
        SQLQuery = "DELETE FROM Records WHERE ID = " & Val(_statusLabel.Text) & " "
        CSQL.ExecSQL_NonQuery(SQLQuery)
    End Sub

    ''' <summary>
    ''' Sets the starting state. It resets the date range from AppSettings, reloads with the default
    ''' filter, applies captions, and leaves Add, Close and the grid active. Status is not set here,
    ''' so on load it keeps its initial -1.
    ''' </summary>
    Public Sub ShowBrowseMode()
        _fromDatePicker.Value = AppSettings.FromDate
        _toDatePicker.Value = AppSettings.ToDate
        LoadGridData(AppSettings.DefaultFilter)
        ConfigureGridColumns()
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _clearButton.Enabled = False
        _closeButton.Enabled = True
        _recordsGrid.Enabled = True
        _filterGroup.Enabled = False
        _detailsGroup.Enabled = False
        _entryGroup.Enabled = False
    End Sub

    ''' <summary>
    ''' Enables the entry panels and Save, and locks the grid so the selection cannot change
    ''' mid-entry. It presets the date from the server clock and sets Status to 1 so Save inserts.
    ''' </summary>
    Public Sub ShowAddMode()
        _filterGroup.Enabled = True
        _detailsGroup.Enabled = True
        _entryGroup.Enabled = True
        _recordsGrid.Enabled = False
        _addButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _clearButton.Enabled = True
        _closeButton.Enabled = True
        _datePicker.Value = AppSettings.GetServerDate()
        Status = 1
    End Sub

    ''' <summary>
    ''' Gives the same enablement as add mode but keeps the loaded field values, and sets Status to
    ''' 0 so Save updates the record whose ID is in _statusLabel. It loads nothing itself;
    ''' LoadSelectedRecord must already have filled the fields.
    ''' </summary>
    Public Sub ShowEditMode()
        _filterGroup.Enabled = True
        _detailsGroup.Enabled = True
        _entryGroup.Enabled = True
        _recordsGrid.Enabled = False
        _addButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _clearButton.Enabled = True
        _closeButton.Enabled = True
        Status = 0
    End Sub

    ''' <summary>
    ''' Returns the form to an idle state: disables entry, re-enables the grid and Add, empties the
    ''' inputs and sets every ID label to "0". Because Val("0") is 0, the save check on _keyLabel
    ''' rejects a save until a new object is picked.
    ''' </summary>
    Public Sub ClearInputs()
        _filterGroup.Enabled = False
        _detailsGroup.Enabled = False
        _entryGroup.Enabled = False
        _recordsGrid.Enabled = True
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _clearButton.Enabled = True
        _closeButton.Enabled = True
        _addButton.Focus()
        _numberTextBox.Clear()
        ' Selecting index 0 requires the bound lookup to hold at least one row; on an empty list
        ' this assignment throws.
        _typeCombo.SelectedIndex = 0
        _fullNameTextBox.Clear()
        _amountTextBox.Clear()
        _statusCombo.SelectedIndex = 0
        _descriptionTextBox.Clear()
        _leftTopTextBox.Clear()
        _leftMiddleTextBox.Clear()
        _leftBottomTextBox.Clear()
        _rightTopTextBox.Clear()
        _rightMiddleTextBox.Clear()
        _rightBottomTextBox.Clear()
        _keyLabel.Text = "0"
        _balanceLabel.Text = "0"
        _rightTopLabel.Text = "0"
        _rightMiddleLabel.Text = "0"
        _rightBottomLabel.Text = "0"
        _leftTopLabel.Text = "0"
        _leftMiddleLabel.Text = "0"
        _leftBottomLabel.Text = "0"
        ' Back to -1, so closing no longer prompts and lookup boxes stop opening their search on
        ' focus.
        Status = -1
    End Sub

    ''' <summary>
    ''' Runs after a save. It reloads with the default filter but keeps the user's date range,
    ''' unlike ShowBrowseMode, then clears the entry panel.
    ''' </summary>
    Public Sub RefreshAfterSave()
        LoadGridData(AppSettings.DefaultFilter)
        ClearInputs()
    End Sub

    ''' <summary>
    ''' Runs after a delete and does the same reload and clear as RefreshAfterSave.
    ''' </summary>
    Public Sub ReloadAfterChange()
        LoadGridData(AppSettings.DefaultFilter)
        ClearInputs()
    End Sub

    ''' <summary>
    ''' Clear-button path; resets the inputs without reloading the grid.
    ''' </summary>
    Public Sub ResetForm()
        ClearInputs()
    End Sub

    ''' <summary>
    ''' Closes at once when nothing is pending (Status -1). In add or edit mode it asks first and
    ''' stays open on No.
    ''' </summary>
    Public Sub ConfirmClose()
        If Status = -1 Then
            Me.Close()
            Exit Sub
        End If
        If MsgBox("Dữ liệu chưa được lưu. Bạn có muốn thoát không?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Copies the focused grid row into the entry controls and ID labels, and fetches the reference
    ''' item's code, name and top ID from RefItems. It runs only for a data row, because DevExpress
    ''' gives negative handles to group and special rows. A DBNull cell makes CStr throw, so the
    ''' columns read here must hold values.
    ''' </summary>
    Public Sub LoadSelectedRecord()
        If _recordsView.FocusedRowHandle >= 0 Then
            _statusLabel.Text = CStr(_recordsView.GetFocusedRowCellValue("ID"))
            _datePicker.Value = CDate(_recordsView.GetFocusedRowCellValue("RecordDate"))
            _typeCombo.Text = CStr(_recordsView.GetFocusedRowCellValue("RecordType"))
            _keyLabel.Text = CStr(_recordsView.GetFocusedRowCellValue("8 ký tự"))
            ' Joins code and name with " - ", e.g. Code X1 and FullName Y give "X1 - Y".
            ' TypeCombo_Validating writes the same field with a single space instead.
            _fullNameTextBox.Text = CStr(_recordsView.GetFocusedRowCellValue("Code") & " - " & _recordsView.GetFocusedRowCellValue("FullName"))
            _leftTopLabel.Text = CStr(_recordsView.GetFocusedRowCellValue("RefID"))
            Dim ds As DataSet = New DataSet
            ' The RefID in _leftTopLabel keys the RefItems lookup. When no row matches, the three
            ' reference fields keep their previous text.
            SQLQuery = "SELECT * FROM RefItems WHERE ID = " & Val(_leftTopLabel.Text)
            CSQL.ExecSQL_Data(SQLQuery, ds)
            If ds.Tables(0).Rows.Count > 0 Then
                _leftTopTextBox.Text = CStr(ds.Tables(0).Rows(0)("Code"))
                _rightTopLabel.Text = CStr(ds.Tables(0).Rows(0)("TopID"))
                _rightTopTextBox.Text = CStr(ds.Tables(0).Rows(0)("Name"))
            End If
            _leftMiddleLabel.Text = CStr(_recordsView.GetFocusedRowCellValue("MiddleID"))
            _leftBottomLabel.Text = CStr(_recordsView.GetFocusedRowCellValue("BottomID"))
            _balanceLabel.Text = CStr(_recordsView.GetFocusedRowCellValue("BalanceID"))
            _numberTextBox.Text = CStr(_recordsView.GetFocusedRowCellValue("DocNumber"))
            _amountTextBox.Text = CStr(_recordsView.GetFocusedRowCellValue("Amount"))
            _statusCombo.Text = CStr(_recordsView.GetFocusedRowCellValue("Status"))
            _descriptionTextBox.Text = CStr(_recordsView.GetFocusedRowCellValue("Description"))
        End If
    End Sub

    ''' <summary>
    ''' Binds both lookups before ShowBrowseMode, so the combos already have items when ClearInputs
    ''' later selects index 0.
    ''' </summary>
    Private Sub RecordsForm3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BindLookup(_typeCombo, "SELECT ID, Name FROM RecordTypes")
        BindLookup(_statusCombo, "SELECT ID, Name FROM RecordStatuses")
        ShowBrowseMode()
    End Sub

    ''' <summary>
    ''' Checks add permission for the RECORDS module through AppSettings before entering add mode.
    ''' </summary>
    Private Sub AddButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _addButton.Click
        If Not AppSettings.CanAdd("RECORDS") Then
            MsgBox("Bạn không có quyền thêm mới!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ShowAddMode()
    End Sub

    Private Sub EditButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _editButton.Click
        If Not AppSettings.CanEdit("RECORDS") Then
            MsgBox("Bạn không có quyền sửa!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ShowEditMode()
    End Sub

    ''' <summary>
    ''' Validates before writing. A type must be chosen and a linked object set (_keyLabel nonzero),
    ''' and for the type that maps to Employees the balance ID and amount must both be nonzero.
    ''' Status then picks insert (1) or update (any other value), and the grid reloads afterwards.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _saveButton.Click
        If _typeCombo.SelectedIndex = -1 Or Trim(_typeCombo.Text) = "" Then
            MsgBox("Chưa chọn loại!", MsgBoxStyle.Information)
            _typeCombo.Focus()
            Exit Sub
        End If
        If Val(_keyLabel.Text) = 0 Then
            MsgBox("Chưa chọn đối tượng!", MsgBoxStyle.Information)
            _fullNameTextBox.Focus()
            Exit Sub
        End If
        ' Example: with that type, _balanceLabel "5" and an empty amount box, Val gives 0 for the
        ' amount and the save stops here.
        If _typeCombo.Text = "CA018 - G7" AndAlso (Val(_balanceLabel.Text) = 0 Or Val(_amountTextBox.Text) = 0) Then
            MsgBox("Chưa nhập số tiền!", MsgBoxStyle.Information)
            _amountTextBox.Focus()
            Exit Sub
        End If
        If Status = 1 Then
            SaveNewRecord()
        Else
            UpdateRecord()
        End If
        RefreshAfterSave()
    End Sub

    ''' <summary>
    ''' After the permission check and confirmation, deletes and reloads. The record removed is
    ''' whichever ID LoadSelectedRecord last put in _statusLabel.
    ''' </summary>
    Private Sub DeleteButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _deleteButton.Click
        If Not AppSettings.CanDelete("RECORDS") Then
            MsgBox("Bạn không có quyền xóa!", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Bạn có chắc muốn xóa?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DeleteRecord()
            ReloadAfterChange()
        End If
    End Sub

    Private Sub ClearButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _clearButton.Click
        ResetForm()
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _closeButton.Click
        ConfirmClose()
    End Sub

    ''' <summary>
    ''' Search passes an empty filter, so only the two date pickers restrict the rows; the other
    ''' reloads apply AppSettings.DefaultFilter.
    ''' </summary>
    Private Sub SearchButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchButton.Click
        LoadGridData("")
    End Sub

    ''' <summary>
    ''' Clicking with a row selected loads it and makes Edit and Delete available while Add and Save
    ''' are not. Status is left as it was.
    ''' </summary>
    Private Sub RecordsView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _recordsView.Click
        If _recordsView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRecord()
            _clearButton.Enabled = True
            _editButton.Enabled = True
            _deleteButton.Enabled = True
            _saveButton.Enabled = False
            _addButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Double-click loads the row before checking edit permission, so the fields are filled even
    ''' when edit mode is refused.
    ''' </summary>
    Private Sub RecordsView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _recordsView.DoubleClick
        If _recordsView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRecord()
            If Not AppSettings.CanEdit("RECORDS") Then
                MsgBox("Bạn không có quyền sửa!", MsgBoxStyle.Information)
                Exit Sub
            End If
            ShowEditMode()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the click handler so that moving through rows with the keyboard also loads the
    ''' focused row.
    ''' </summary>
    Private Sub RecordsView_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _recordsView.KeyUp
        If _recordsView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRecord()
            _clearButton.Enabled = True
            _editButton.Enabled = True
            _deleteButton.Enabled = True
            _saveButton.Enabled = False
            _addButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so the user can move through fields with Enter. _numberTextBox is also
    ''' wired to LookupTextBox_KeyPress, so both handlers run for its key presses.
    ''' </summary>
    Private Sub Input_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _typeCombo.KeyPress, _numberTextBox.KeyPress, _descriptionTextBox.KeyPress, _datePicker.KeyPress, _toDatePicker.KeyPress, _fromDatePicker.KeyPress
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' In the amount box, Enter fills a blank box with "0" and moves on. Any other key except
    ''' backspace is dropped, by setting KeyChar to character 0, when AppSettings.IsNumberKey
    ''' rejects it.
    ''' </summary>
    Private Sub AmountTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _amountTextBox.KeyPress
        If e.KeyChar = ChrW(13) Then
            If Trim(CStr(sender.Text)) = "" Then
                sender.Text = "0"
            End If
            SendKeys.Send("{TAB}")
        End If
        If e.KeyChar <> ChrW(8) Then
            If Not AppSettings.IsNumberKey(Asc(e.KeyChar)) Then
                e.KeyChar = ChrW(0)
            End If
            If Not AppSettings.IsNumberKey(Asc(e.KeyChar)) Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Typing a letter or digit into a lookup box opens its search dialog and seeds
    ''' AppSettings.SearchText with that character. Enter on a non-empty box turns whitespace-only
    ''' text into "0" and tabs on. In VB, And binds tighter than Or, so the test accepts only A–Z,
    ''' a–z and 0–9.
    ''' </summary>
    Private Sub LookupTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _numberTextBox.KeyPress, _fullNameTextBox.KeyPress, _rightTopTextBox.KeyPress, _leftTopTextBox.KeyPress, _rightBottomTextBox.KeyPress, _leftBottomTextBox.KeyPress, _rightMiddleTextBox.KeyPress, _leftMiddleTextBox.KeyPress
        If e.KeyChar = ChrW(13) And sender.Text <> "" Then
            If Trim(CStr(sender.Text)) = "" Then
                sender.Text = "0"
            End If
            SendKeys.Send("{TAB}")
        End If
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            AppSettings.SearchText = CStr(e.KeyChar)
            ' Select Case True runs the first Case whose expression is True, which dispatches on
            ' the box that raised the event. Person and number searches receive their target
            ' through SearchKind, while catalog searches use AppSettings.Mode. Each left/right
            ' pair shares one mode; either top box sets RF3_Top.
            Select Case True
                Case sender Is _fullNameTextBox
                    AppSettings.SearchKind = "RF3_FullName"
                    My.Forms.PersonSearchForm.ShowDialog()
                Case sender Is _numberTextBox
                    AppSettings.SearchKind = "RF3_Number"
                    My.Forms.NumberSearchForm.ShowDialog()
                Case sender Is _leftTopTextBox, sender Is _rightTopTextBox
                    AppSettings.Mode = "RF3_Top"
                    My.Forms.CatalogSearchForm.ShowDialog()
                Case sender Is _leftMiddleTextBox, sender Is _rightMiddleTextBox
                    AppSettings.Mode = "RF3_Middle"
                    My.Forms.CatalogSearchForm.ShowDialog()
                Case sender Is _leftBottomTextBox, sender Is _rightBottomTextBox
                    AppSettings.Mode = "RF3_Bottom"
                    My.Forms.CatalogSearchForm.ShowDialog()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' F1 opens the same dialogs with the same mapping, but SearchText is not changed here and
    ''' keeps its last value.
    ''' </summary>
    Private Sub LookupTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _numberTextBox.KeyDown, _fullNameTextBox.KeyDown, _rightTopTextBox.KeyDown, _leftTopTextBox.KeyDown, _rightBottomTextBox.KeyDown, _leftBottomTextBox.KeyDown, _rightMiddleTextBox.KeyDown, _leftMiddleTextBox.KeyDown
        If e.KeyCode = Keys.F1 Then
            Select Case True
                Case sender Is _fullNameTextBox
                    AppSettings.SearchKind = "RF3_FullName"
                    My.Forms.PersonSearchForm.ShowDialog()
                Case sender Is _numberTextBox
                    AppSettings.SearchKind = "RF3_Number"
                    My.Forms.NumberSearchForm.ShowDialog()
                Case sender Is _leftTopTextBox, sender Is _rightTopTextBox
                    AppSettings.Mode = "RF3_Top"
                    My.Forms.CatalogSearchForm.ShowDialog()
                Case sender Is _leftMiddleTextBox, sender Is _rightMiddleTextBox
                    AppSettings.Mode = "RF3_Middle"
                    My.Forms.CatalogSearchForm.ShowDialog()
                Case sender Is _leftBottomTextBox, sender Is _rightBottomTextBox
                    AppSettings.Mode = "RF3_Bottom"
                    My.Forms.CatalogSearchForm.ShowDialog()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' In add mode, focusing a lookup box opens its search dialog right away. In edit or idle
    ''' state, focus alone does nothing.
    ''' </summary>
    Private Sub LookupTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _numberTextBox.Enter, _fullNameTextBox.Enter, _rightTopTextBox.Enter, _leftTopTextBox.Enter, _rightBottomTextBox.Enter, _leftBottomTextBox.Enter, _rightMiddleTextBox.Enter, _leftMiddleTextBox.Enter
        If Status = 1 Then
            Select Case True
                Case sender Is _fullNameTextBox
                    AppSettings.SearchKind = "RF3_FullName"
                    My.Forms.PersonSearchForm.ShowDialog()
                Case sender Is _numberTextBox
                    AppSettings.SearchKind = "RF3_Number"
                    My.Forms.NumberSearchForm.ShowDialog()
                Case sender Is _leftTopTextBox, sender Is _rightTopTextBox
                    AppSettings.Mode = "RF3_Top"
                    My.Forms.CatalogSearchForm.ShowDialog()
                Case sender Is _leftMiddleTextBox, sender Is _rightMiddleTextBox
                    AppSettings.Mode = "RF3_Middle"
                    My.Forms.CatalogSearchForm.ShowDialog()
                Case sender Is _leftBottomTextBox, sender Is _rightBottomTextBox
                    AppSettings.Mode = "RF3_Bottom"
                    My.Forms.CatalogSearchForm.ShowDialog()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Double-click opens the search dialog in any state, using the same mapping as the key
    ''' handlers.
    ''' </summary>
    Private Sub LookupTextBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _numberTextBox.DoubleClick, _fullNameTextBox.DoubleClick, _rightTopTextBox.DoubleClick, _leftTopTextBox.DoubleClick, _rightBottomTextBox.DoubleClick, _leftBottomTextBox.DoubleClick, _rightMiddleTextBox.DoubleClick, _leftMiddleTextBox.DoubleClick
        Select Case True
            Case sender Is _fullNameTextBox
                AppSettings.SearchKind = "RF3_FullName"
                My.Forms.PersonSearchForm.ShowDialog()
            Case sender Is _numberTextBox
                AppSettings.SearchKind = "RF3_Number"
                My.Forms.NumberSearchForm.ShowDialog()
            Case sender Is _leftTopTextBox, sender Is _rightTopTextBox
                AppSettings.Mode = "RF3_Top"
                My.Forms.CatalogSearchForm.ShowDialog()
            Case sender Is _leftMiddleTextBox, sender Is _rightMiddleTextBox
                AppSettings.Mode = "RF3_Middle"
                My.Forms.CatalogSearchForm.ShowDialog()
            Case sender Is _leftBottomTextBox, sender Is _rightBottomTextBox
                AppSettings.Mode = "RF3_Bottom"
                My.Forms.CatalogSearchForm.ShowDialog()
        End Select
    End Sub

    ''' <summary>
    ''' On entering either combo, selects the first item if none is selected and opens the list.
    ''' sender is used late-bound, so this relies on it being a ComboBox.
    ''' </summary>
    Private Sub Combo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _typeCombo.Enter, _statusCombo.Enter
        If sender.Items.Count > 0 And sender.SelectedIndex = -1 Then
            sender.SelectedIndex = 0
        End If
        sender.DroppedDown = True
    End Sub

    ''' <summary>
    ''' When the type combo loses focus, enables the panels and boxes that fit the chosen type; a
    ''' type not listed leaves everything as it was. Branches that toggle only the group panels
    ''' leave the six entry boxes as the previous type set them.
    ''' </summary>
    Private Sub TypeCombo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _typeCombo.Validating
        Select Case _typeCombo.Text
            Case "CA018 - CCC"
                _detailsGroup.Enabled = False
                _entryGroup.Enabled = False
                _fullNameTextBox.TabStop = True
            Case "CA018 - ZCC"
                _detailsGroup.Enabled = False
                _entryGroup.Enabled = True
                _leftMiddleTextBox.Enabled = False
                _rightMiddleTextBox.Enabled = False
                _leftBottomTextBox.Enabled = False
                _rightBottomTextBox.Enabled = False
                _leftTopTextBox.Enabled = True
                _rightTopTextBox.Enabled = True
                _fullNameTextBox.TabStop = True
            Case "CA018 - G7"
                _detailsGroup.Enabled = True
                _entryGroup.Enabled = False
                _fullNameTextBox.TabStop = True
            Case "Nội bộ"
                _fullNameTextBox.TabStop = False
                _detailsGroup.Enabled = True
                _entryGroup.Enabled = False
                ' For the branch type, the default branch is filled in only when exactly one
                ' Branches row has IsDefault = 1; with none or several, the fields stay unchanged.
                ' It then follows BalanceID into Balances to fill the document number.
                Dim ds As DataSet = New DataSet
                SQLQuery = "SELECT * FROM Branches WHERE IsDefault = 1"
                CSQL.ExecSQL_Data(SQLQuery, ds)
                If ds.Tables(0).Rows.Count = 1 Then
                    _keyLabel.Text = CStr(ds.Tables(0).Rows(0)("ID"))
                    _fullNameTextBox.Text = CStr(ds.Tables(0).Rows(0)("Code") & " " & ds.Tables(0).Rows(0)("FullName"))
                    SQLQuery = "SELECT BalanceID FROM Branches WHERE ID = " & Val(_keyLabel.Text)
                    _balanceLabel.Text = CStr(CSQL.ExecSQL_Scalar(SQLQuery))
                    SQLQuery = "SELECT DocNumber FROM Balances WHERE ID = " & Val(_balanceLabel.Text)
                    _numberTextBox.Text = CStr(CSQL.ExecSQL_Scalar(SQLQuery))
                End If
            Case "VINAXE-LONG BINH"
                _detailsGroup.Enabled = False
                _entryGroup.Enabled = False
                _fullNameTextBox.TabStop = True
            Case "VINAXE-TAY NINH"
                _detailsGroup.Enabled = False
                _entryGroup.Enabled = True
                _leftTopTextBox.Enabled = False
                _rightTopTextBox.Enabled = False
                _leftBottomTextBox.Enabled = False
                _rightBottomTextBox.Enabled = False
                _leftMiddleTextBox.Enabled = True
                _rightMiddleTextBox.Enabled = True
                _fullNameTextBox.TabStop = True
            Case "ABC"
                _detailsGroup.Enabled = True
                _entryGroup.Enabled = True
                _leftTopTextBox.Enabled = False
                _rightTopTextBox.Enabled = False
                _leftMiddleTextBox.Enabled = False
                _rightMiddleTextBox.Enabled = False
                _leftBottomTextBox.Enabled = True
                _rightBottomTextBox.Enabled = True
                _fullNameTextBox.TabStop = True
            Case "ULT - Công nợ phải trả"
                _detailsGroup.Enabled = True
                _entryGroup.Enabled = True
                _leftTopTextBox.Enabled = False
                _rightTopTextBox.Enabled = False
                _leftMiddleTextBox.Enabled = False
                _rightMiddleTextBox.Enabled = False
                _leftBottomTextBox.Enabled = True
                _rightBottomTextBox.Enabled = True
                _fullNameTextBox.TabStop = True
            Case "VINAXE-NHA TRANG"
                _fullNameTextBox.TabStop = True
                _detailsGroup.Enabled = True
                _entryGroup.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Asks whether to create ActionName, then reads the RecordType of the Objects row keyed by
    ''' _keyLabel. When it equals ExpectedType, the form enters add mode; otherwise it shows the
    ''' current type and changes nothing. Declining the prompt does nothing.
    ''' </summary>
    Public Sub RunCatalogAction(ByVal ActionName As String, ByVal ExpectedType As String, ByVal Extra As String)
        If MsgBox("Bạn có muốn tạo " & ActionName & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            SQLQuery = "SELECT RecordType FROM Objects WHERE ID = " & Val(_keyLabel.Text)
            Dim CurrentType As String = CStr(CSQL.ExecSQL_Scalar(SQLQuery))
            If CurrentType = ExpectedType Then
                ShowAddMode()
                ' Overrides the type combo after ShowAddMode with the first RecordTypes row, not
                ' the type named in ActionName.
                _typeCombo.SelectedIndex = 0
                Exit Sub
            End If
            MsgBox("Loại hiện tại: " & CurrentType, MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Each menu item passes its own prompt name and required object type; some pass the same text
    ''' for both, others pass different ones.
    ''' </summary>
    Private Sub NewMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _newMenuItem.Click
        RunCatalogAction("CA018 - CCC", "Nội bộ", "")
    End Sub

    Private Sub EditMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _editMenuItem.Click
        RunCatalogAction("CA018 - ZCC", "CA018 - CCC", "")
    End Sub

    Private Sub DeleteMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _deleteMenuItem.Click
        RunCatalogAction("CA018 - G7", "CA018 - ZCC", "CA018 - CCC")
    End Sub

    Private Sub PrintMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _printMenuItem.Click
        RunCatalogAction("VINAXE-NHA TRANG", "VINAXE-NHA TRANG", "")
    End Sub

    Private Sub ExportMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _exportMenuItem.Click
        RunCatalogAction("VINAXE-LONG BINH", "VINAXE-TAY NINH", "CA018 - CCC")
    End Sub

    Private Sub RefreshMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _refreshMenuItem.Click
        RunCatalogAction("VINAXE-TAY NINH", "VINAXE-LONG BINH", "")
    End Sub

    Private Sub CopyMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _copyMenuItem.Click
        RunCatalogAction("ABC", "ABC", "")
    End Sub

    Private Sub CloseMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _closeMenuItem.Click
        RunCatalogAction("ULT - Công nợ phải trả", "ABC", "CA018 - CCC")
    End Sub

    ''' <summary>
    ''' Exports the grid to one .xlsx file. The grid is wrapped in a printable link inside a
    ''' composite link, CreatePageForEachLink builds the pages, and SingleFilePageByPage writes them
    ''' all into one workbook. Cancelling the dialog writes nothing.
    ''' </summary>
    Private Sub ExportButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _exportButton.Click
        Dim SaveDialog As SaveFileDialog = New SaveFileDialog
        SaveDialog.Filter = "Excel (*.xlsx)|*.xlsx"
        If SaveDialog.ShowDialog() = DialogResult.OK Then
            Dim PrintSystem As DevExpress.XtraPrinting.PrintingSystemBase = New DevExpress.XtraPrinting.PrintingSystemBase
            Dim CompositeLink As DevExpress.XtraPrintingLinks.CompositeLinkBase = New DevExpress.XtraPrintingLinks.CompositeLinkBase
            CompositeLink.PrintingSystemBase = PrintSystem
            Dim GridLink As DevExpress.XtraPrintingLinks.PrintableComponentLinkBase = New DevExpress.XtraPrintingLinks.PrintableComponentLinkBase
            GridLink.Component = _recordsGrid
            CompositeLink.Links.Add(GridLink)
            Dim Options As DevExpress.XtraPrinting.XlsxExportOptions = New DevExpress.XtraPrinting.XlsxExportOptions
            Options.ExportMode = DevExpress.XtraPrinting.XlsxExportMode.SingleFilePageByPage
            CompositeLink.CreatePageForEachLink()
            CompositeLink.ExportToXlsx(SaveDialog.FileName, Options)
        End If
    End Sub

    ''' <summary>
    ''' When focus leaves the name box, refreshes the balance ID, document number and status from
    ''' the object in _keyLabel. The order matters because the document number is looked up by the
    ''' balance ID read just before it.
    ''' </summary>
    Private Sub FullNameTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _fullNameTextBox.Validating
        SQLQuery = "SELECT BalanceID FROM Objects WHERE ID = " & Val(_keyLabel.Text)
        _balanceLabel.Text = CStr(CSQL.ExecSQL_Scalar(SQLQuery))
        SQLQuery = "SELECT DocNumber FROM Balances WHERE ID = " & Val(_balanceLabel.Text)
        _numberTextBox.Text = CStr(CSQL.ExecSQL_Scalar(SQLQuery))
        SQLQuery = "SELECT Status FROM Objects WHERE ID = " & Val(_keyLabel.Text)
        _statusCombo.Text = CStr(CSQL.ExecSQL_Scalar(SQLQuery))
    End Sub
End Class

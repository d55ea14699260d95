Imports System.Data

''' <summary>
''' A maintenance form for MsStore rows: the grid lists stores from vw_MsStore, the input panel
''' edits one store, and the State field decides whether Save inserts or updates and whether closing
''' needs confirmation.
''' </summary>
Public Class CodeMaintenanceForm2
    ''' <summary>
    ''' Holds the grid's rows; LoadGrid clears and refills this same DataSet on each reload rather
    ''' than creating a new one.
    ''' </summary>
    Dim dbCode As DataSet = New DataSet
    Dim cls As New DataAccess3
    Dim SQL As String
    ''' <summary>
    ''' Mode flag: -1 idle (ResetInputs), 1 adding (SetAddMode), 0 editing (SetEditMode); CodeExists
    ''' and SaveButton_Click treat 1 as add and every other value as edit.
    ''' </summary>
    Dim State As Integer = -1
    Dim keyfields As String
    ''' <summary>
    ''' Captured from the code box when edit mode starts.
    ''' </summary>
    Dim runningID As String

    ''' <summary>
    ''' Returns True when an MsStore row other than the one being saved already has the trimmed
    ''' code; in add mode every row counts, otherwise the row whose RecordID is in _statusLabel is
    ''' excluded, so re-saving a record with its own unchanged code passes.
    ''' </summary>
    Public Function CodeExists() As Boolean
        If State = 1 Then
            ' Single quotes are doubled for the SQL literal, e.g. O'Neil becomes 'O''Neil'.
            keyfields = cls.ExecuteScalar("SELECT StoreID FROM MsStore WHERE StoreID = '" & Trim(_codeTextBox.Text).Replace("'", "''") & "'")
            ' True only when the scalar read back equals the typed code; with no matching row the
            ' lookup yields no value equal to the code, so the method returns False.
            If Trim(_codeTextBox.Text) = keyfields Then 'flag check duplicate data
                Return True
            Else
                Return False
            End If
        Else
            ' Val turns the label text into a number, e.g. "42" gives 42 and an empty label gives
            ' 0.
            keyfields = cls.ExecuteScalar("SELECT StoreID FROM MsStore WHERE RecordID <> " & Val(_statusLabel.Text) & " AND StoreID = '" & Trim(_codeTextBox.Text).Replace("'", "''") & "'")
            If Trim(_codeTextBox.Text) = keyfields Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Adds a blank first item, then one item per row: from the only column when the query returns
    ''' one column, from the second when it returns two; any other column count adds only the blank.
    ''' Existing items are kept, so each call appends. Example: three PostScenary rows give four
    ''' items with index 0 blank.
    ''' </summary>
    Public Sub FillComboWithColumns(ByVal combo As System.Windows.Forms.ComboBox, ByVal query As String)
        Dim RecCity As DataSet = New DataSet
        RecCity.Clear()
        SQL = query
        cls.FillDataSet(SQL, RecCity)
        combo.Items.Add("")

        Select Case RecCity.Tables(0).Columns.Count
            Case 1
                For I As Integer = 0 To RecCity.Tables(0).Rows.Count - 1
                    combo.Items.Add(RecCity.Tables(0).Rows(I)(0))
                Next I
            Case 2
                For I As Integer = 0 To RecCity.Tables(0).Rows.Count - 1
                    combo.Items.Add(RecCity.Tables(0).Rows(I)(1))
                Next I
        End Select

        RecCity.Dispose()
    End Sub

    ''' <summary>
    ''' Binds the combo to the first result table, with column 0 as the value and column 1 as the
    ''' display text, so the query must return at least two columns in that order; binding replaces
    ''' any earlier list.
    ''' </summary>
    Public Sub FillComboFromQuery(ByVal combo As System.Windows.Forms.ComboBox, ByVal query As String)
        Dim RecCity As DataSet = New DataSet
        RecCity.Clear()
        SQL = query
        cls.FillDataSet(SQL, RecCity)
        combo.DataSource = RecCity.Tables(0).DefaultView
        combo.ValueMember = RecCity.Tables(0).Columns(0).ToString()
        combo.DisplayMember = RecCity.Tables(0).Columns(1).ToString()

        RecCity.Dispose()
    End Sub

    ''' <summary>
    ''' Display and value members are fixed to Scenary and PostScenaryID whatever fieldName is
    ''' passed, so the query must return both columns under those names.
    ''' </summary>
    Public Sub FillCheckedList(ByVal checkedEdit As DevExpress.XtraEditors.CheckedComboBoxEdit, ByVal query As String, ByVal fieldName As String)
        Dim dbList As DataSet = New DataSet
        SQL = query
        cls.FillDataSet(SQL, dbList)
        checkedEdit.Properties.DataSource = dbList.Tables(0)
        checkedEdit.Properties.DisplayMember = "Scenary"
        checkedEdit.Properties.ValueMember = "PostScenaryID"
    End Sub

    ''' <summary>
    ''' Creates a store: the stored procedure writes the MsStore row, then its RecordID is read back
    ''' by code and used for the child rows, so the lookup must follow the procedure and precede the
    ''' inserts.
    ''' </summary>
    Public Sub InsertRecord()
        cls.NewCommand("sp_MsStore_save", CommandKind.StoredProcedure)
        cls.AddParameter("@StoreID", SqlDataType.varchar, Trim(_codeTextBox.Text), ParamDirection.Input, True)
        cls.AddParameter("@Password", SqlDataType.varchar, Trim(_passwordTextBox.Text), ParamDirection.Input, True)
        ' Val of SelectedValue gives 0 when the combo has no selection.
        cls.AddParameter("@ZipcodeID", SqlDataType.int, Val(_codeCombo.SelectedValue), ParamDirection.Input, True)
        cls.AddParameter("@Address", SqlDataType.varchar, Trim(_nameTextBox.Text), ParamDirection.Input, True)
        cls.AddParameter("@CityID", SqlDataType.int, Val(_categoryCombo.SelectedValue), ParamDirection.Input, True)
        cls.AddParameter("@ModuleID", SqlDataType.int, AppSettings.ModuleID, ParamDirection.Input, True)
        cls.ExecuteCommand()

        SQL = "SELECT RecordID FROM MsStore WHERE StoreID = '" & Trim(_codeTextBox.Text).Replace("'", "''") & "'"
        ' The new RecordID is kept as the label's text; this and the later methods read it back
        ' with Val.
        _statusLabel.Text = cls.ExecuteScalar(SQL)

        Dim dbDepartment As DataSet = New DataSet
        SQL = "SELECT DepartmentID FROM MsDepartment"
        cls.FillDataSet(SQL, dbDepartment)
        ' One StoreDepartment row per MsDepartment row, e.g. three departments give three inserts
        ' sharing the same RecordID.
        For I As Integer = 0 To dbDepartment.Tables(0).Rows.Count - 1
            SQL = "Insert into StoreDepartment (RecordID, DepartmentID) Values(" & Val(_statusLabel.Text) & ", " & dbDepartment.Tables(0).Rows(I)("DepartmentID") & ")"
            cls.ExecuteNonQuery(SQL)
        Next
        ' The checked combo's EditValue is written as a quoted text value into a single
        ' StorePostScenary row.
        SQL = "Insert into StorePostScenary (RecordID, PostScenaryID) Values(" & Val(_statusLabel.Text) & ", '" & _checkedComboBox.EditValue & "')"
        cls.ExecuteNonQuery(SQL)
    End Sub

    Public Sub UpdateRecord()
        cls.NewCommand("sp_MsStore_update", CommandKind.StoredProcedure)
        cls.AddParameter("@StoreID", SqlDataType.varchar, Trim(_codeTextBox.Text), ParamDirection.Input, True)
        cls.AddParameter("@Password", SqlDataType.varchar, Trim(_passwordTextBox.Text), ParamDirection.Input, True)
        cls.AddParameter("@ZipcodeID", SqlDataType.int, Val(_codeCombo.SelectedValue), ParamDirection.Input, True)
        cls.AddParameter("@Address", SqlDataType.varchar, Trim(_nameTextBox.Text), ParamDirection.Input, True)
        cls.AddParameter("@CityID", SqlDataType.int, Val(_categoryCombo.SelectedValue), ParamDirection.Input, True)
        cls.AddParameter("@ModuleID", SqlDataType.int, AppSettings.ModuleID, ParamDirection.Input, True)
        cls.AddParameter("@RecordID", SqlDataType.int, Val(_statusLabel.Text), ParamDirection.Input, True)
        cls.ExecuteCommand()

        SQL = "UPDATE StorePostScenary SET PostScenaryID = '" & _checkedComboBox.EditValue & "'" & " WHERE RecordID = " & Val(_statusLabel.Text)
        cls.ExecuteNonQuery(SQL)
    End Sub

    ''' <summary>
    ''' Removes the StoreDepartment and StorePostScenary rows that point at the RecordID before the
    ''' MsStore row itself.
    ''' </summary>
    Public Sub DeleteRelatedRows()
        SQL = "Delete from StoreDepartment Where RecordID = " & Val(_statusLabel.Text)
        cls.ExecuteNonQuery(SQL)

        SQL = "Delete from StorePostScenary Where RecordID = " & Val(_statusLabel.Text)
        cls.ExecuteNonQuery(SQL)

        SQL = "Delete from MsStore Where RecordID = " & Val(_statusLabel.Text)
        cls.ExecuteNonQuery(SQL)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from active rows (Stats = 1) whose code contains the search text anywhere,
    ''' e.g. "A1" matches "XA10". A blank filter text (the combo's blank first item) means no
    ''' scenario filter.
    ''' </summary>
    Public Sub LoadGrid()
        dbCode.Clear()
        If _filterCombo.Text = "" Then
            SQL = "SELECT * FROM vw_MsStore WHERE Stats = 1 AND [KODE TOKO] LIKE '%" & Trim(_searchTextBox.Text).Replace("'", "''") & "%'"
        Else
            SQL = "SELECT * FROM vw_MsStore WHERE Stats = 1 AND [KODE TOKO] LIKE '%" & Trim(_searchTextBox.Text).Replace("'", "''") & "%' AND Scenary = '" & _filterCombo.Text.Replace("'", "''") & "'"
        End If

        cls.FillDataSet(SQL, dbCode)
        ' Rebinding to the refreshed table lets the grid columns follow the view's column names,
        ' which ConfigureGridColumns and LoadSelectedRow look up.
        _dataGrid.DataSource = dbCode.Tables(0).DefaultView
        _gridView.OptionsView.ColumnAutoWidth = False
        _gridView.BestFitColumns()

        ' Footer count of rows formatted with thousands separators, e.g. 1234 shows as 1,234.
        _gridView.Columns("StoreName").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        _gridView.Columns("StoreName").SummaryItem.DisplayFormat = "{0:n0}"
    End Sub

    ''' <summary>
    ''' Hides id, status, audit and password columns and renames three captions; the column names
    ''' must exist in vw_MsStore, and this must run after LoadGrid has bound the data.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        _gridView.Columns("RecordID").Visible = False
        _gridView.Columns("CityID").Visible = False
        _gridView.Columns("ZipcodeID").Visible = False
        _gridView.Columns("PostScenaryID").Visible = False
        _gridView.Columns("ModuleID").Visible = False
        _gridView.Columns("Stats").Visible = False
        _gridView.Columns("PASSWORD").Visible = False
        _gridView.Columns("CreatedBy").Visible = False
        _gridView.Columns("CreatedDate").Visible = False
        _gridView.Columns("StoreName").Caption = "NAMA TOKO"
        _gridView.Columns("Scenary").Caption = "CREDIT"
        _gridView.Columns("Zipcode").Caption = "KODE POS"
    End Sub

    ''' <summary>
    ''' Copies the focused grid row into the inputs; nothing happens when no data row is focused
    ''' (negative handle).
    ''' </summary>
    Public Sub LoadSelectedRow()

        If _gridView.FocusedRowHandle >= 0 Then
            _statusLabel.Text = CStr(_gridView.GetFocusedRowCellValue("RecordID"))
            _codeTextBox.Text = CStr(_gridView.GetFocusedRowCellValue("KODE TOKO"))
            _nameTextBox.Text = CStr(_gridView.GetFocusedRowCellValue("ALAMAT"))
            ' The city is set before LoadZipcodes so the zipcode list is rebuilt for that city
            ' before the row's ZipcodeID is selected from it.
            _categoryCombo.SelectedValue = _gridView.GetFocusedRowCellValue("CityID")
            LoadZipcodes()
            _codeCombo.SelectedValue = _gridView.GetFocusedRowCellValue("ZipcodeID")
            _passwordTextBox.Text = CStr(_gridView.GetFocusedRowCellValue("PASSWORD"))
            ' The scenario id is cast to varchar so the checked combo receives it as text.
            SQL = "SELECT cast (PostScenaryID as varchar) FROM  StorePostScenary WHERE RecordID = " & Val(_statusLabel.Text)

            _checkedComboBox.SetEditValue(cls.ExecuteScalar(SQL))
        End If
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitializeData()
    End Sub

    ''' <summary>
    ''' The city combo is filled before LoadZipcodes reads its value, the filter combo before its
    ''' blank item 0 is selected, and LoadGrid before the grid columns are configured; the form then
    ''' starts idle with the input panel disabled.
    ''' </summary>
    Public Sub InitializeData()
        FillComboFromQuery(_categoryCombo, "SELECT CityID, Name FROM MsCity WHERE ModuleID = " & AppSettings.ModuleID & " ORDER BY Name")
        LoadZipcodes()
        FillComboWithColumns(_filterCombo, "SELECT Scenary FROM PostScenary")
        FillCheckedList(_checkedComboBox, "SELECT Scenary, PostScenaryID FROM PostScenary WHERE ModuleID = " & AppSettings.ModuleID & " ORDER BY Scenary", "Scenary")
        _filterCombo.SelectedIndex = 0
        LoadGrid()
        ConfigureGridColumns()

        'setup form components
        _newButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _clearButton.Enabled = True
        _closeButton.Enabled = True
        _dataGrid.Enabled = True
        _inputPanel.Enabled = False
    End Sub

    Private Sub LoadZipcodes()
        FillComboFromQuery(_codeCombo, "SELECT ZipcodeID, Zipcode FROM MsZipcode WHERE CityID = " & Val(_categoryCombo.SelectedValue) & " ORDER BY Zipcode")
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only for a user's choice, not when code sets SelectedValue,
    ''' which is why LoadSelectedRow calls LoadZipcodes itself.
    ''' </summary>
    Private Sub CategoryCombo_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles _categoryCombo.SelectionChangeCommitted
        LoadZipcodes()
    End Sub

    Public Sub SetAddMode()
        'setup form components
        _inputPanel.Enabled = True
        _dataGrid.Enabled = False
        _newButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _clearButton.Enabled = True
        _closeButton.Enabled = True

        'setup log state
        State = 1
    End Sub

    ''' <summary>
    ''' Mode 0 makes CodeExists exclude the current RecordID when checking for a duplicate code.
    ''' </summary>
    Public Sub SetEditMode()
        'setup form components
        _inputPanel.Enabled = True
        _dataGrid.Enabled = False
        _newButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _clearButton.Enabled = True
        _closeButton.Enabled = True

        'setup log state
        State = 0
        runningID = Trim(_codeTextBox.Text)
    End Sub

    ''' <summary>
    ''' Returns to idle mode and clears the text inputs and scenario value; the combo selections and
    ''' _statusLabel keep their values.
    ''' </summary>
    Public Sub ResetInputs()
        'setup form components
        _inputPanel.Enabled = False
        _dataGrid.Enabled = True
        _newButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _clearButton.Enabled = True
        _closeButton.Enabled = True

        _newButton.Focus()
        _codeTextBox.Clear()
        _passwordTextBox.Clear()
        _nameTextBox.Clear()
        _checkedComboBox.EditValue = ""

        'setup log state
        State = -1
    End Sub

    Public Sub RefreshAfterSave()
        LoadGrid()
        ResetInputs()
    End Sub

    Public Sub RefreshAfterDelete()
        LoadGrid()
        ResetInputs()
    End Sub

    Public Sub ResetForm()
        ResetInputs()
    End Sub

    ''' <summary>
    ''' Closes at once when idle; in add or edit mode the user must confirm first.
    ''' </summary>
    Public Sub CloseForm()
        If State = -1 Then
            Me.Close()
        Else
            If MsgBox("Are you sure", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub NewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _newButton.Click
        ' Role index 0 skips the module access check; any other role needs module access, and the
        ' insert right is checked separately for every role.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasModuleAccess("MsStore") Then
            MsgBox("You do not have access to this menu.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanInsert("MsStore") Then
            MsgBox("You are not allowed to add data.", MsgBoxStyle.Information)
            Exit Sub
        End If

        SetAddMode()
    End Sub

    Private Sub EditButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _editButton.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasModuleAccess("MsStore") Then
            MsgBox("You do not have access to this menu.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanUpdate("MsStore") Then
            MsgBox("You are not allowed to edit data.", MsgBoxStyle.Information)
            Exit Sub
        End If

        SetEditMode()
    End Sub

    ''' <summary>
    ''' Checks code, zipcode, password and duplicate code in that order, stopping at the first
    ''' failure with focus on the field; mode 1 then inserts, any other mode updates, and the grid
    ''' is reloaded and the form reset.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _saveButton.Click
        If Trim(_codeTextBox.Text) = "" Then
            _codeTextBox.Focus()
            MsgBox("Code must be filled in.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Blocks the save when nothing is selected or the displayed text is blank.
        If _codeCombo.SelectedIndex = -1 Or Trim(_codeCombo.Text) = "" Then
            MsgBox("Please select a postal code.", MsgBoxStyle.Information)
            _codeCombo.Focus()
            Exit Sub
        End If
        If Trim(_passwordTextBox.Text) = "" Then
            _passwordTextBox.Focus()
            MsgBox("Password must be filled in.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If CodeExists() Then
            MsgBox("Code already exists.", MsgBoxStyle.Critical)
            _codeTextBox.Focus()
            Exit Sub
        End If

        If State = 1 Then
            InsertRecord()
        Else
            UpdateRecord()
        End If
        RefreshAfterSave()
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _deleteButton.Click
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasModuleAccess("MsStore") Then
            MsgBox("You do not have access to this menu.", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanDelete("MsStore") Then
            MsgBox("You are not allowed to delete data.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Deletes the record whose RecordID was last loaded into the label by a grid click or key.
        If MsgBox("Are you sure you want to delete this data?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DeleteRelatedRows()
            RefreshAfterDelete()
        End If
    End Sub

    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _clearButton.Click
        ResetForm()
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _closeButton.Click
        CloseForm()
    End Sub

    Private Sub Grid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _gridView.Click
        ' A nonzero count of selected rows is treated as True.
        If _gridView.GetSelectedRows.Length Then
            Call LoadSelectedRow()
            _clearButton.Enabled = True
            _editButton.Enabled = True
            _deleteButton.Enabled = True
            _saveButton.Enabled = False
            _newButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The row is loaded into the inputs before the rights checks, so the fields fill even when
    ''' editing is refused.
    ''' </summary>
    Private Sub Grid_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _gridView.DoubleClick
        If _gridView.GetSelectedRows.Length Then
            Call LoadSelectedRow()
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasModuleAccess("MsStore") Then
                MsgBox("You do not have access to this menu.", MsgBoxStyle.Information)
                Exit Sub
            End If
            If Not AppSettings.CanUpdate("MsStore") Then
                MsgBox("You are not allowed to edit data.", MsgBoxStyle.Information)
                Exit Sub
            End If
            SetEditMode()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the inputs in step when the focused row moves by keyboard, with the same button states
    ''' as a click.
    ''' </summary>
    Private Sub Grid_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _gridView.KeyUp
        If _gridView.GetSelectedRows.Length Then
            Call LoadSelectedRow()
            _clearButton.Enabled = True
            _editButton.Enabled = True
            _deleteButton.Enabled = True
            _saveButton.Enabled = False
            _newButton.Enabled = False
        End If
    End Sub

    Private Sub Input_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) _
    Handles _codeCombo.KeyPress, _nameTextBox.KeyPress, _codeTextBox.KeyPress, _passwordTextBox.KeyPress, _searchTextBox.KeyPress, _filterCombo.KeyPress, _checkedComboBox.KeyPress
        ' Enter (character 13) is turned into Tab so focus moves to the next control.
        If e.KeyChar = ChrW(13) Then SendKeys.Send("{TAB}")
    End Sub

    Private Sub Combo_Enter(sender As Object, e As System.EventArgs) _
    Handles _codeCombo.Enter, _filterCombo.Enter
        ' The sender is an Object, so Items, SelectedIndex and DroppedDown are resolved at run
        ' time; the first item is selected when nothing is, then the list opens.
        If sender.Items.Count > 0 And sender.SelectedIndex = -1 Then
            sender.SelectedIndex = 0
        End If
        sender.DroppedDown = True
    End Sub

    Private Sub TextBox_Enter(sender As Object, e As System.EventArgs) _
    Handles _nameTextBox.Enter, _codeTextBox.Enter, _passwordTextBox.Enter, _searchTextBox.Enter
        ' Highlights the focused text box; TextBox_Leave restores white.
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub TextBox_Leave(sender As Object, e As System.EventArgs) _
    Handles _nameTextBox.Leave, _codeTextBox.Leave, _passwordTextBox.Leave, _searchTextBox.Leave
        sender.BackColor = Color.White
    End Sub

    Private Sub Search_TextChanged(sender As Object, e As System.EventArgs) _
    Handles _searchTextBox.TextChanged
        ' Each keystroke in the search box runs a new query.
        Call LoadGrid()
    End Sub

    Private Sub Filter_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _filterCombo.Validating
        ' Validating fires as focus leaves the filter combo, so a new filter applies then rather
        ' than on each selection.
        Call LoadGrid()
    End Sub

    Private Sub CheckedCombo_Enter(sender As Object, e As System.EventArgs) Handles _checkedComboBox.Enter
        ' Opens the checked list as soon as the editor gets focus.
        _checkedComboBox.ShowPopup()
    End Sub
End Class

''' <summary>
''' Maintains the Units rows whose Founder equals AppSettings.FOUND, using a DevExpress grid for
''' browsing and a details panel for editing. LoadData queries the rows into ds and binds the grid.
''' Clicking or keying onto a row copies its cells into the editors and enables Edit and Delete. Add
''' and Edit unlock the panel and set Save to 1 or 0, and the Save button uses that value to pick
''' the insert or update stored procedure before reloading. Delete removes the row whose ID is in
''' _idLabel, and every return to browsing sets Save back to -1.
''' </summary>
Public Class CodeMaintenanceForm
    Dim ds, list As New DataSet
    Dim SQL As DataAccess3 = New DataAccess3()
    Dim SqlStr As String
    ''' <summary>
    ''' Form mode: -1 browsing, 1 adding, 0 editing. SaveButton_Click inserts only when it is 1 and
    ''' updates otherwise, and CloseForm asks for confirmation whenever it is not -1.
    ''' </summary>
    Dim Save As Integer = -1

    Sub LoadData()
        ' Emptying the dataset first means each reload starts without the rows from the previous
        ' load.
        ds.Clear()

        ' Only units for the current AppSettings.FOUND are listed, and the value is appended to
        ' the SQL text as it stands.
        SqlStr = "select * FROM Units where Founder=" & AppSettings.FOUND
        SQL.GetData(SqlStr, ds)
        ' The grid shows the first table in ds, and the column lookups below expect it to hold ID,
        ' Active, Founder, Date_ and NameArab.
        _gridControl.DataSource = ds.Tables(0).DefaultView
        _gridView.Columns("ID").Visible = False
        _gridView.Columns("Active").Visible = False
        _gridView.Columns("Founder").Visible = False
        _gridView.Columns("Date_").Visible = False

        _gridView.Columns("NameArab").Caption = "الأسم"
        ' Turning auto width off lets BestFitColumns size each column to its content rather than
        ' stretch the columns across the grid.
        _gridView.OptionsView.ColumnAutoWidth = False
        _gridView.BestFitColumns()
        ' The ID footer counts rows, and {0} in the format receives that count, so 7 units show
        ' the number 7 in the caption.
        _gridView.Columns("ID").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        _gridView.Columns("ID").SummaryItem.DisplayFormat = "الوصفات  {0}"

    End Sub
    Sub LoadCurrentRowIntoEditors()
        ' Cells map to editors as ID to _idLabel, NameArab to _itemTextBox, NameEng to
        ' _shortNameTextBox, Code to _nameTextBox and Type to _codeTextBox.
        _idLabel.Text = _gridView.GetFocusedRowCellValue("ID")
        _itemTextBox.Text = _gridView.GetFocusedRowCellValue("NameArab")
        _shortNameTextBox.Text = _gridView.GetFocusedRowCellValue("NameEng")
        _nameTextBox.Text = _gridView.GetFocusedRowCellValue("Code")
        _codeTextBox.Text = _gridView.GetFocusedRowCellValue("Type")
        _activeCheckBox.Checked = _gridView.GetFocusedRowCellValue("Active")
    End Sub


#Region "Save Query"
    Sub InsertRecord()
        SQL.SetCommand("[Sp_GetEmp_Units]", CommandKind.StoredProcedure)
        ' @Kind is always sent empty, and the text fields are trimmed, so leading and trailing
        ' spaces never reach the procedure.
        SQL.AddParam("@Kind", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        SQL.AddParam("@namea", SqlDataType.nvarchar, Trim(_itemTextBox.Text), ParamDirection.Input, True)
        SQL.AddParam("@nameg", SqlDataType.nvarchar, Trim(_shortNameTextBox.Text), ParamDirection.Input, True)
        SQL.AddParam("@Code", SqlDataType.nvarchar, Trim(_nameTextBox.Text), ParamDirection.Input, True)
        ' Val reads leading digits and yields 0 for empty text, so "12abc" sends 12 and an empty
        ' box sends 0.
        SQL.AddParam("@UserID", SqlDataType.int, Val(_codeTextBox.Text), ParamDirection.Input, True)
        SQL.AddParam("@Founder", SqlDataType.int, AppSettings.FOUND, ParamDirection.Input, True)
        SQL.AddParam("@Active", SqlDataType.Bit, _activeCheckBox.Checked, ParamDirection.Input, True)
        SQL.ExecNonQuery()
    End Sub
    Sub UpdateRecord()
        SQL.SetCommand("[Sp_ModiEmp_Units]", CommandKind.StoredProcedure)
        SQL.AddParam("@Kind", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        SQL.AddParam("@namea", SqlDataType.nvarchar, Trim(_itemTextBox.Text), ParamDirection.Input, True)
        SQL.AddParam("@nameg", SqlDataType.nvarchar, Trim(_shortNameTextBox.Text), ParamDirection.Input, True)
        SQL.AddParam("@Code", SqlDataType.nvarchar, Trim(_nameTextBox.Text), ParamDirection.Input, True)
        SQL.AddParam("@UserID", SqlDataType.int, Val(_codeTextBox.Text), ParamDirection.Input, True)
        SQL.AddParam("@Founder", SqlDataType.int, AppSettings.FOUND, ParamDirection.Input, True)
        SQL.AddParam("@Active", SqlDataType.Bit, _activeCheckBox.Checked, ParamDirection.Input, True)
        ' The row to change is identified only by _idLabel, which LoadCurrentRowIntoEditors filled
        ' from the focused grid row. If the label is empty, Val makes this 0.
        SQL.AddParam("@ID", SqlDataType.int, Val(_idLabel.Text), ParamDirection.Input, True)
        SQL.ExecNonQuery()
    End Sub
    Sub DeleteRecord()
        ' Delete is keyed by the ID shown in _idLabel, and an empty label becomes ID 0.
        SqlStr = "Delete from Units where ID=" & Val(_idLabel.Text)
        SQL.ExecQuery(SqlStr)

    End Sub
#End Region

#Region "Function Button"
    Sub ShowListMode()
        ' The grid is reloaded before the buttons are set, so list mode always shows current rows.
        LoadData()
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _gridControl.Enabled = True
        _gridControl.Enabled = True
        _addButton.Focus()
        _detailsGroupBox.Enabled = False
    End Sub
    Sub EnterAddMode()
        _detailsGroupBox.Enabled = True
        _gridControl.Enabled = False
        _gridControl.Enabled = False
        _addButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        ' The value 1 makes the next save an insert.
        Save = 1
    End Sub
    ''' <summary>
    ''' Only the four text boxes are reset; _activeCheckBox and _idLabel keep whatever the last
    ''' selected row put there.
    ''' </summary>
    Sub ClearEditors()
        _itemTextBox.Clear()
        _shortNameTextBox.Clear()
        _nameTextBox.Clear()
        _codeTextBox.Clear()
    End Sub
    Sub EnterEditMode()
        _detailsGroupBox.Enabled = True
        _gridControl.Enabled = False
        _gridControl.Enabled = False
        _addButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        ' The value 0 makes the next save an update of the row whose ID is in _idLabel.
        Save = 0
        _itemTextBox.Focus()
    End Sub
    Sub ExitEditMode()
        ' The grid is reloaded first so an inserted or updated row appears once the form is back
        ' in browsing mode.
        LoadData()
        _detailsGroupBox.Enabled = False
        _gridControl.Enabled = True
        _gridControl.Enabled = True
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _addButton.Focus()
        ClearEditors()
        Save = -1
    End Sub
    Sub ResetAfterDelete()
        ' The grid is reloaded so the deleted row disappears, and the form returns to the same
        ' browsing layout used after a save.
        LoadData()
        _detailsGroupBox.Enabled = False
        _gridControl.Enabled = True
        _gridControl.Enabled = True
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _addButton.Focus()
        ClearEditors()
        Save = -1
    End Sub
    Sub CancelEdit()
        ' Nothing is written or reloaded, so abandoned edits stay only in the cleared editors, and
        ' the grid keeps its current rows.
        _detailsGroupBox.Enabled = False
        _gridControl.Enabled = True
        _gridControl.Enabled = True
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _addButton.Focus()
        ClearEditors()
        Save = -1
    End Sub
    Sub CloseForm()
        ' In browsing mode the form closes at once. While adding or editing it asks first, and it
        ' closes only on Yes.
        If Save = -1 Then
            Me.Close()
            Exit Sub
        End If
        If MsgBox("هل تريد الخروج", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub


#End Region

#Region "Form Control"
    Private Sub CodeMaintenanceForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub
    Private Sub AddButton_Click(sender As System.Object, e As System.EventArgs) Handles _addButton.Click
        ' The add, edit and delete handlers each check their own AppSettings permission and stop
        ' with a message before changing the form's mode.
        If Not AppSettings.permission_add("btnAdd") Then
            MsgBox("ليس لديك صلاحية اضافة", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterAddMode()
    End Sub
    Private Sub EditButton_Click(sender As System.Object, e As System.EventArgs) Handles _editButton.Click
        If Not AppSettings.permission_edit("btnEdit") Then
            MsgBox("ليس لديك صلاحية للتعديل", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterEditMode()
    End Sub
    Private Sub SaveButton_Click(sender As System.Object, e As System.EventArgs) Handles _saveButton.Click
        ' An empty or blank first name stops the save, puts focus back on that box and leaves Save
        ' unchanged.
        If Trim(_itemTextBox.Text) = "" Then : MsgBox("من فضلك ادخل اسم - ", MsgBoxStyle.Information) : _itemTextBox.Focus() : Exit Sub : End If
        ' Any Save value other than 1 updates the record, including 0 from EnterEditMode.
        If Save = 1 Then
            InsertRecord()
        Else
            UpdateRecord()
        End If
        ExitEditMode()
    End Sub
    Private Sub DeleteButton_Click(sender As System.Object, e As System.EventArgs) Handles _deleteButton.Click
        If Not AppSettings.permission_delete("btnDel") Then
            MsgBox("ليس لديك صلاحية الحذف", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The delete runs only after the user answers Yes, and the grid is reset only in that
        ' case.
        If MsgBox("هل تريد حذف هذه البيانات", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DeleteRecord()
            ResetAfterDelete()
        End If
    End Sub
    Private Sub CancelButton_Click(sender As System.Object, e As System.EventArgs) Handles _cancelButton.Click
        CancelEdit()
    End Sub
    Private Sub CloseButton_Click(sender As System.Object, e As System.EventArgs) Handles _closeButton.Click
        CloseForm()
    End Sub
    Private Sub GridView_Click(sender As System.Object, e As System.EventArgs) Handles _gridView.Click
        ' Nothing happens unless a row is selected, so the editors never pick up values from an
        ' empty grid.
        If _gridView.GetSelectedRows.Length = 0 Then
            Exit Sub
        Else
            LoadCurrentRowIntoEditors()
            _cancelButton.Enabled = True
            _editButton.Enabled = True
            _deleteButton.Enabled = True
            _saveButton.Enabled = False
            _addButton.Enabled = False
        End If
    End Sub
    Private Sub GridView_DoubleClick(sender As System.Object, e As System.EventArgs) Handles _gridView.DoubleClick
        If _gridView.GetSelectedRows.Length = 0 Then
            Exit Sub
        Else

            ' The row's values are copied into the editors before the permission check, so they
            ' stay visible even when editing is refused.
            LoadCurrentRowIntoEditors()
            If Not AppSettings.permission_edit("btnEdit") Then
                MsgBox("ليس لديك صلاحية للتعديل", MsgBoxStyle.Information)
                Exit Sub
            End If
            EnterEditMode()
        End If
    End Sub
    Private Sub GridView_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles _gridView.KeyUp
        If _gridView.GetSelectedRows.Length = 0 Then
            Exit Sub
        Else
            LoadCurrentRowIntoEditors()
            _cancelButton.Enabled = True
            _editButton.Enabled = True
            _deleteButton.Enabled = True
            _saveButton.Enabled = False
            _addButton.Enabled = False
        End If


    End Sub

    Private Sub TextBox_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles _codeTextBox.KeyPress, _nameTextBox.KeyPress, _shortNameTextBox.KeyPress, _itemTextBox.KeyPress, _activeCheckBox.KeyPress
        ' Enter (character 13) is turned into a Tab keystroke, so pressing Enter moves focus to
        ' the next control.
        If e.KeyChar = Chr(13) Then : SendKeys.Send("{Tab}") : End If
    End Sub
    Private Sub RefreshButton_Click(sender As System.Object, e As System.EventArgs) Handles _refreshButton.Click
        ' Refreshing only reloads the grid and leaves the buttons, editors and Save mode as they
        ' are.
        LoadData()

    End Sub
#End Region


End Class

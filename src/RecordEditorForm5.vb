Public Class RecordEditorForm5
    Dim ds As New DataSet
    Dim da As New DataAccess3          'Class Object

    Dim tableName As String
    Dim id As Integer = -1

    Public Sub ConfigureGridColumns()
        _gridView.Columns("Id").Visible = False
        _gridView.Columns("Label1").Visible = False
        _gridView.Columns("ఇంగ్లీష్ పేరు").Caption = "ఇంగ్లీష్ పేరు"
        _gridView.Columns("స్థితి").Visible = False
        _gridView.Columns("UserName").Visible = False
        _gridView.Columns("LastUpdated").Visible = False
        _gridView.Columns("Description").Caption = "శోధన"
        _gridView.Columns("ఈ రోజు").Caption = "ఈ రోజు"
        _gridView.OptionsView.ColumnAutoWidth = False
        _gridView.BestFitColumns()

        'Summary
        _gridView.Columns("ఇంగ్లీష్ పేరు").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        _gridView.Columns("ఇంగ్లీష్ పేరు").SummaryItem.DisplayFormat = "కౌంట్={0}"
    End Sub
    Public Sub LoadGridData()
        ds.Clear()
        tableName = "SELECT * FROM CityMaster WHERE UserId = " & AppSettings.ActiveClient & " ORDER BY Id"
        da.ExecuteDataSet(tableName, ds)
        _dataGrid.DataSource = ds.Tables(0).DefaultView
    End Sub
    Public Sub FillComboBox(ByVal cbo As ComboBox, ByVal nameOfTable As String)
        Dim ds As DataSet = New DataSet
        ds.Clear()
        tableName = nameOfTable
        da.ExecuteDataSet(tableName, ds)
        cbo.DataSource = ds.Tables(0).DefaultView
        cbo.ValueMember = ds.Tables(0).Columns(0).ToString()      'Manual Property
        cbo.DisplayMember = ds.Tables(0).Columns(1).ToString()    'Manual Property
        ds.Dispose()
    End Sub
    Public Sub FillComboBoxItems(ByVal cbo As ComboBox, ByVal nameOfTable As String)
        cbo.Items.Clear()
        Dim ds As DataSet = New DataSet
        ds.Clear()
        tableName = nameOfTable
        da.ExecuteDataSet(tableName, ds)
        cbo.Items.Add("")
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            cbo.Items.Add(ds.Tables(0).Rows(i)(1))
        Next
        ds.Dispose()
    End Sub
    Public Sub ShowSelectedRow()
        _idLabel.Text = _gridView.GetFocusedRowCellValue("Id")
        _nameTextBox.Text = _gridView.GetFocusedRowCellValue("ఇంగ్లీష్ పేరు")
        _descriptionTextBox.Text = _gridView.GetFocusedRowCellValue("Description")
        _codeTextBox.Text = _gridView.GetFocusedRowCellValue("ఈ రోజు")
        _activeCheckBox.Checked = CBool(_gridView.GetFocusedRowCellValue("స్థితి"))
    End Sub
    Public Sub InsertRecord()
        da.CommandProcedure("sp_CityMaster", CommandKind.StoredProcedure)
        da.Parameters("@Action", SqlDataType.nvarchar, "Insert", ParamDirection.Input, True)
        da.Parameters("@Label1", SqlDataType.nvarchar, Trim(_nameTextBox.Text), ParamDirection.Input, True)
        da.Parameters("@Label2", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        da.Parameters("@Description", SqlDataType.nvarchar, Trim(_descriptionTextBox.Text), ParamDirection.Input, True)
        da.Parameters("@AccNo", SqlDataType.int, Val(_codeTextBox.Text), ParamDirection.Input, True)
        da.Parameters("@UserId", SqlDataType.int, AppSettings.ActiveClient, ParamDirection.Input, True)
        da.Parameters("@IsActive", SqlDataType.Bit, _activeCheckBox.Checked, ParamDirection.Input, True)
        da.CommandExecuteNonQuery()
    End Sub
    Public Sub UpdateRecord()
        da.CommandProcedure("sp_CityMaster", CommandKind.StoredProcedure)
        da.Parameters("@Action", SqlDataType.nvarchar, "Update", ParamDirection.Input, True)
        da.Parameters("@Label1", SqlDataType.nvarchar, Trim(_nameTextBox.Text), ParamDirection.Input, True)
        da.Parameters("@Label2", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        da.Parameters("@Description", SqlDataType.nvarchar, Trim(_descriptionTextBox.Text), ParamDirection.Input, True)
        da.Parameters("@AccNo", SqlDataType.int, Val(_codeTextBox.Text), ParamDirection.Input, True)
        da.Parameters("@UserId", SqlDataType.int, AppSettings.ActiveClient, ParamDirection.Input, True)
        da.Parameters("@IsActive", SqlDataType.Bit, _activeCheckBox.Checked, ParamDirection.Input, True)
        da.Parameters("@Id", SqlDataType.int, Val(_idLabel.Text), ParamDirection.Input, True)
        da.CommandExecuteNonQuery()
    End Sub
    Public Sub DeleteRecord()
        tableName = "DELETE FROM CityMaster WHERE Id = " & Val(_idLabel.Text)
        da.ExecuteQuery(tableName)
    End Sub
    Public Sub InitializeView()
        LoadGridData()
        ConfigureGridColumns()
        _newButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _clearButton.Enabled = True
        _closeButton.Enabled = True
        _dataGrid.Enabled = True
        _newButton.Focus()
        _entryGroup.Enabled = False
    End Sub
    Public Sub EnterNewMode()
        _entryGroup.Enabled = True
        _dataGrid.Enabled = False
        _newButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _clearButton.Enabled = True
        _closeButton.Enabled = True
        id = 1
    End Sub
    Public Sub EnterEditMode()
        _entryGroup.Enabled = True
        _dataGrid.Enabled = False
        _newButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _clearButton.Enabled = True
        _closeButton.Enabled = True
        id = 0
    End Sub
    Public Sub ResetAfterSave()
        LoadGridData()
        _entryGroup.Enabled = False
        _dataGrid.Enabled = True
        _newButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _clearButton.Enabled = True
        _closeButton.Enabled = True
        _newButton.Focus()
        _nameTextBox.Clear()
        _codeTextBox.Clear()
        _descriptionTextBox.Clear()
        id = -1
    End Sub
    Public Sub ResetAfterDelete()
        LoadGridData()
        _entryGroup.Enabled = False
        _dataGrid.Enabled = True
        _newButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _clearButton.Enabled = True
        _closeButton.Enabled = True
        _newButton.Focus()
        _nameTextBox.Clear()
        _codeTextBox.Clear()
        _descriptionTextBox.Clear()
        id = -1
    End Sub
    Public Sub ClearForm()
        _entryGroup.Enabled = False
        _dataGrid.Enabled = True
        _newButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _clearButton.Enabled = True
        _closeButton.Enabled = True
        _newButton.Focus()
        _nameTextBox.Clear()
        _codeTextBox.Clear()
        _descriptionTextBox.Clear()
        id = -1
    End Sub
    Public Sub CloseForm()
        If id = -1 Then
            Me.Close()
            Exit Sub
        End If
        If MsgBox("Do you want to close without saving ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub
    Private Sub RecordEditorForm5_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InitializeView()
    End Sub
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _newButton.Click
        If Not AppSettings.Addable("Permission") Then
            MsgBox("Please do not add record you are not Authorised to add records", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterNewMode()
    End Sub
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _editButton.Click
        If Not AppSettings.Editable("Permission") Then
            MsgBox("Please do not edit record you are not Authorised to Edit record", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterEditMode()
    End Sub
    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _saveButton.Click
        If Trim(_nameTextBox.Text) = "" Then
            MsgBox("Please do not let Name Empty", MsgBoxStyle.Information)
            _nameTextBox.Focus()
            Exit Sub
        End If
        If id = 1 Then
            InsertRecord()
        Else
            UpdateRecord()
        End If
        ResetAfterSave()
    End Sub
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _deleteButton.Click
        If Not AppSettings.Deletable("Permission") Then
            MsgBox("Please do not delete record you are not Authorised to Delete record", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Deleting Record. Are You Sure ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DeleteRecord()
            ResetAfterDelete()
        End If
    End Sub
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _clearButton.Click
        ClearForm()
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _closeButton.Click
        CloseForm()
    End Sub
    Private Sub gvMainBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _gridView.Click
        If _gridView.GetSelectedRows.Length <> 0 Then
            ShowSelectedRow()
            _clearButton.Enabled = True
            _editButton.Enabled = True
            _deleteButton.Enabled = True
            _saveButton.Enabled = False
            _newButton.Enabled = False
        End If
    End Sub
    Private Sub gvMainBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _gridView.DoubleClick
        If _gridView.GetSelectedRows.Length <> 0 Then
            ShowSelectedRow()
            If Not AppSettings.Editable("Permission") Then
                MsgBox("No Authorised to edit Record", MsgBoxStyle.Information)
                Exit Sub
            End If
            EnterEditMode()
        End If
    End Sub
    Private Sub gvMainBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _gridView.KeyUp
        If _gridView.GetSelectedRows.Length <> 0 Then
            ShowSelectedRow()
            _clearButton.Enabled = True
            _editButton.Enabled = True
            _deleteButton.Enabled = True
            _saveButton.Enabled = False
            _newButton.Enabled = False
        End If
    End Sub
    Private Sub AlphabetsOnly(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _nameTextBox.KeyPress, _activeCheckBox.KeyPress, _codeTextBox.KeyPress, _descriptionTextBox.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _nameTextBox.Enter, _codeTextBox.Enter, _descriptionTextBox.Enter
        sender.BackColor = Color.Aquamarine
    End Sub
    Private Sub TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _nameTextBox.Leave, _codeTextBox.Leave, _descriptionTextBox.Leave
        sender.BackColor = Color.White
    End Sub
    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _refreshButton.Click
        LoadGridData()
    End Sub
End Class

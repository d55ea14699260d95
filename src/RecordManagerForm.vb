' Shows rows from tblGDS whose parentid is 0 in a DevExpress grid and lets the user add, edit,
' delete, export and close. InitializeForm binds the region combo, loads the grid and sets the
' starting button layout. Clicking a grid row or pressing a key on it copies the row's Office No.,
' Office Name and City into _errorLabel, _searchTextBox and _searchComboBox. The Add and Edit
' buttons check permissions and set NewData, and SaveButton_Click validates the fields and then
' inserts or updates through stored procedures. CloseForm reads NewData to decide whether to close
' at once or ask about saving first.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Public Class RecordManagerForm

    ''' <summary>
    ''' Holds the grid's rows. LoadData clears and refills it, and the grid's data source is a view
    ''' of its first table, so it lives as long as the form. The combo methods declare a local
    ''' DataSet with the same name, which hides this field inside them.
    ''' </summary>
    Dim dsCombo As New DataSet
    Dim DBAcess1 As New DataAccess3 'data base access
    Private SQLStatement As String
    ''' <summary>
    ''' Form mode: -1 when nothing is being entered, 1 in add mode and 0 in edit mode.
    ''' SaveButton_Click inserts only when it is 1, and CloseForm closes without asking only when it
    ''' is -1.
    ''' </summary>
    Private NewData As Integer = -1

    ' For selected combo
    Public Sub FillComboBox(ByVal ComboBoxName As ComboBox, ByVal SQLstmt As String)
        Dim dsCombo As DataSet
        dsCombo = New DataSet
        dsCombo.Clear()
        SQLStatement = SQLstmt
        DBAcess1.FillDataSet(SQLStatement, dsCombo)
        ComboBoxName.Items.Add("--Select One--")
        For i = 0 To dsCombo.Tables(0).Rows.Count - 1
            ComboBoxName.Items.Add(dsCombo.Tables(0).Rows(i).Item(1))
        Next
        dsCombo.Dispose()
    End Sub

    ''' <summary>
    ''' Binds the combo to the results instead of adding items, using the first column as the value
    ''' and the second as the shown text. No placeholder is added, so index 0 is the first real row.
    ''' </summary>
    Public Sub BindComboBox(ByVal ComboBoxName As ComboBox, ByVal SQLstmt As String)
        Dim dsCombo As DataSet
        dsCombo = New DataSet
        dsCombo.Clear()
        SQLStatement = SQLstmt
        DBAcess1.FillDataSet(SQLStatement, dsCombo)

        ComboBoxName.DataSource = dsCombo.Tables(0).DefaultView
        ComboBoxName.ValueMember = dsCombo.Tables(0).Columns(0).ToString()
        ComboBoxName.DisplayMember = dsCombo.Tables(0).Columns(1).ToString()

        dsCombo.Dispose()
    End Sub

    ''' <summary>
    ''' Must run after LoadData has set the data source, because the columns are found by the
    ''' aliases in its query.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        'grid format
        Me._gridView.Columns("Selection").Visible = False
        Me._gridView.Columns("Office No.").Caption = "Office No."
        Me._gridView.Columns("Po. Box #").Caption = "P.O. Box No."
        Me._gridView.Columns("City").Caption = "City"
        Me._gridView.Columns("Office Name").Caption = "Office Name"
    End Sub

    ''' <summary>
    ''' msg is placed directly before 'parentid = 0' in the WHERE clause, so a non-empty filter must
    ''' end with a connector such as AND. With "" the query returns every row whose parentid is 0.
    ''' </summary>
    Public Sub LoadData(ByVal msg As String)

        dsCombo.Clear()
        ' These aliases are the names the rest of the form uses to read cells, set captions and
        ' attach the summary, so renaming one means changing every use.
        SQLStatement = "Select `GDSId` AS 'Selection', `Id` AS 'Office No.', pobox AS 'Po. Box #', region as 'City', name AS 'Office Name' From `tblGDS` Where " & msg & " parentid = 0 order by name;"
        DBAcess1.FillDataSet(SQLStatement, dsCombo)

        Me._gridControl.DataSource = dsCombo.Tables(0).DefaultView
        ' Auto width is turned off so BestFitColumns can size each column to its content instead
        ' of squeezing all columns into the grid's width.
        Me._gridView.OptionsView.ColumnAutoWidth = False
        Me._gridView.BestFitColumns()
        ' Counts the loaded rows, so 12 rows show as 'Total 12 Office(s)'.
        Me._gridView.Columns("Office No.").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        Me._gridView.Columns("Office No.").SummaryItem.DisplayFormat = "Total {0} Office(s)"
        AppSettings.ReflectColumnSearchCollection(_gridView, "Office Name")
    End Sub

    Public Sub InsertRecord()

        'parameter setting
        DBAcess1.SetCommand("ss.up_AddGds", CommandKind.StoredProcedure)
        ' The trimmed text goes in as about and the combo's shown text as region. pobox and name
        ' are always sent as empty strings.
        DBAcess1.AddParameter("about", SqlDataType.varchar, Trim(_searchTextBox.Text), ParamDirection.Input, True)
        DBAcess1.AddParameter("region", SqlDataType.varchar, _searchComboBox.Text, ParamDirection.Input, True)
        DBAcess1.AddParameter("pobox", SqlDataType.varchar, "", ParamDirection.Input, True)
        DBAcess1.AddParameter("name", SqlDataType.varchar, "", ParamDirection.Input, True)

        DBAcess1.ExecuteCommand()
    End Sub

    Public Sub UpdateRecord()

        DBAcess1.SetCommand("ss.up_EditGds", CommandKind.StoredProcedure)
        DBAcess1.AddParameter("about", SqlDataType.varchar, Trim(_searchTextBox.Text), ParamDirection.Input, True)
        DBAcess1.AddParameter("region", SqlDataType.varchar, _searchComboBox.Text, ParamDirection.Input, True)
        ' The Id comes from _errorLabel, which LoadSelectedRowIntoFields fills with the Office No.
        ' Val turns '42' into 42, and empty or non-numeric text into 0.
        DBAcess1.AddParameter("Id", SqlDataType.int, Val(_errorLabel.Text), ParamDirection.Input, True)

        DBAcess1.ExecuteCommand()
    End Sub

    Public Sub DeleteRecord()

        ' Uses the same Office No. from _errorLabel as UpdateRecord, so a row must have been
        ' loaded into the fields first.
        SQLStatement = "Delete from tblgds where id = " & Val(_errorLabel.Text)
        DBAcess1.ExecuteNonQuery(SQLStatement)
    End Sub

    Public Sub InitializeForm()

        ' Order matters here. The combo gets its rows before any mode sets SelectedIndex to 0, and
        ' the grid is loaded before ConfigureGridColumns looks up its columns.
        BindComboBox(_searchComboBox, "call dp_Cmb_regions()")
        LoadData(AppSettings.DefaultFilter)
        ConfigureGridColumns()
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _gridControl.Enabled = True
        ' The entry fields stay locked until Add or Edit unlocks them. Edit and Delete stay off
        ' until a grid row is clicked or reached by key.
        _searchGroup.Enabled = False
    End Sub

    ''' <summary>
    ''' Locks the grid and unlocks the fields, so the selection cannot change while a new record is
    ''' entered. Setting SelectedIndex to 0 needs the region combo to hold at least one row.
    ''' </summary>
    Public Sub EnterAddMode()

        _searchGroup.Enabled = True
        _gridControl.Enabled = False
        _addButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _searchTextBox.Focus()
        _searchComboBox.SelectedIndex = 0
        NewData = 1
    End Sub

    ''' <summary>
    ''' Unlike add mode, it keeps the values already in the fields, so the record that is saved is
    ''' the one whose Office No. sits in _errorLabel.
    ''' </summary>
    Public Sub EnterEditMode()

        _searchGroup.Enabled = True
        _gridControl.Enabled = False
        _addButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        NewData = 0
        _searchTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Reloads the grid so the saved change shows, then clears the fields and sets NewData back to
    ''' -1. CloseForm relies on this reset to tell that a save went through.
    ''' </summary>
    Public Sub ExitEditMode()

        LoadData(AppSettings.DefaultFilter)
        _searchGroup.Enabled = False
        _gridControl.Enabled = True
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _addButton.Focus()
        _searchTextBox.Clear()
        _searchComboBox.SelectedIndex = 0
        NewData = -1
    End Sub

    ''' <summary>
    ''' Runs the same steps as ExitEditMode. DeleteButton_Click calls it so the removed row drops
    ''' out of the grid.
    ''' </summary>
    Public Sub ExitEditModeAfterSave()

        LoadData(AppSettings.DefaultFilter)
        _searchGroup.Enabled = False
        _gridControl.Enabled = True
        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _cancelButton.Enabled = True
        _closeButton.Enabled = True
        _addButton.Focus()
        _searchTextBox.Clear()
        _searchComboBox.SelectedIndex = 0
        NewData = -1
    End Sub

    ''' <summary>
    ''' Leaves the mode without reloading the grid, since nothing was written. Cancel itself stays
    ''' disabled until a row is selected or Add or Edit is used.
    ''' </summary>
    Public Sub CancelEdit()

        _searchGroup.Enabled = False
        _gridControl.Enabled = True
        _addButton.Enabled = True
        _addButton.Focus()
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _cancelButton.Enabled = False
        _closeButton.Enabled = True
        NewData = -1
        _searchTextBox.Clear()
        _searchComboBox.SelectedIndex = 0
    End Sub

    Public Sub CloseForm()

        ' If a Yes answer leads to a save that fails validation, NewData keeps its value, so the
        ' form stays open in its mode with the validation message shown.
        If NewData = -1 Then
            Me.Close()
        Else
            ' Yes saves and then closes the form; No leaves it open in its current mode.
            If MsgBox("Closing this form? do you want to save data?", MsgBoxStyle.YesNo) = vbYes Then
                SaveButton_Click(_saveButton, EventArgs.Empty)
                If NewData = -1 Then Me.Close()
            End If
        End If
        ' Reached on every path, including when the form stays open.
        AppSettings.buttonEvent = False
    End Sub

    Public Sub LoadSelectedRowIntoFields()
        ' Negative handles, such as a group row or no focused row, are skipped, and the fields
        ' keep their old values.
        If _gridView.FocusedRowHandle >= 0 Then
            _errorLabel.Text = _gridView.GetFocusedRowCellValue("Office No.")
            _searchTextBox.Text = _gridView.GetFocusedRowCellValue("Office Name")
            _searchComboBox.Text = _gridView.GetFocusedRowCellValue("City")
        End If
    End Sub

    Private Sub RecordManagerForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        InitializeForm()
    End Sub

    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Role index 0 passes this check whatever the write permission is. Because And does not
        ' short-circuit, HasWritePermission is still called in that case.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasWritePermission("tblgds") Then
            MsgBox("Sorry, You can not save any user information. You just have read-only permission", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Not AppSettings.CanAdd("tblgds") Then
            MsgBox("Your regional permission is false. Could not Save", MsgBoxStyle.Information)
            Exit Sub
        End If

        EnterAddMode()
    End Sub

    Private Sub EditButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasWritePermission("tblgds") Then
            MsgBox("Sorry, You can not save any user information. You just have read-only permission", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Not AppSettings.CanEdit("tblgds") Then
            MsgBox("Your regional permission is false. Could not Save", MsgBoxStyle.Information)
            Exit Sub
        End If

        EnterEditMode()
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Not binds more loosely than <>, so this is true when the trimmed text is empty. A name
        ' made only of spaces is rejected.
        If (Not Trim(Me._searchTextBox.Text) <> "") Then
            MsgBox("Office Name can not blank. Please give office name", MsgBoxStyle.Information)
            _searchTextBox.Focus()
            Exit Sub
        End If

        ' -1 means nothing is chosen or the typed text matches no entry. BindComboBox adds no
        ' placeholder, so index 0 is a real region and passes.
        If (Me._searchComboBox.SelectedIndex = -1) Then
            MsgBox("City Name can not blank. Please select City Name", MsgBoxStyle.Information)
            _searchComboBox.Focus()
            Exit Sub
        End If

        ' Only add mode inserts. Edit mode, and any other NewData value, updates the row whose Id
        ' is in _errorLabel.
        If NewData = 1 Then
            InsertRecord()
        Else
            UpdateRecord()
        End If
        ExitEditMode()
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasWritePermission("tblgds") Then
            MsgBox("Sorry, You can not delete any user information. You just have read-only permission", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Not AppSettings.CanDelete("tblgds") Then
            MsgBox("Your regional permission is false. Could not Delete", MsgBoxStyle.Information)
            Exit Sub
        End If

        If MsgBox("Are You Sure to make delete? ", MsgBoxStyle.YesNo) = vbYes Then
            DeleteRecord()
            ExitEditModeAfterSave()
        End If
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CancelEdit()
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CloseForm()
    End Sub

    Private Sub SearchTextBox_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub SearchTextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sender.BackColor = Color.White
    End Sub

    Private Sub GridView_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Length is converted to Boolean, so any non-zero count counts as a selection.
        If _gridView.GetSelectedRows.Length Then
            LoadSelectedRowIntoFields()
            _cancelButton.Enabled = True
            _editButton.Enabled = True
            _deleteButton.Enabled = True
            _saveButton.Enabled = False
            ' Add stays off while a row is selected. Cancel, Save or Delete turns it back on.
            _addButton.Enabled = False
        End If
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)

        If _gridView.GetSelectedRows.Length Then
            ' The fields are filled before the permission checks, so a refused user still sees the
            ' row's values, but the fields stay locked.
            LoadSelectedRowIntoFields()
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasWritePermission("tblgds") Then
                MsgBox("Sorry, You can not save any user information. You just have read-only permission", MsgBoxStyle.Information)
                Exit Sub
            End If

            If Not AppSettings.CanEdit("tblgds") Then
                MsgBox("Your regional permission is false. Could not Save", MsgBoxStyle.Information)
                Exit Sub
            End If
            EnterEditMode()
        End If
    End Sub

    Private Sub GridView_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Repeats the click handling, so moving through rows with the keyboard loads each row the
        ' same way.
        If _gridView.GetSelectedRows.Length Then
            LoadSelectedRowIntoFields()
            _cancelButton.Enabled = True
            _editButton.Enabled = True
            _deleteButton.Enabled = True
            _saveButton.Enabled = False
            _addButton.Enabled = False
        End If
    End Sub

    Private Sub ExportMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim SaveDG As SaveFileDialog = New SaveFileDialog
        ' Cancelling the dialog writes no file.
        If SaveDG.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' ".xls" is appended: "offices" becomes "offices.xls", and "offices.xls" stays as it is.
            _gridView.ExportToXls(If(SaveDG.FileName.EndsWith(".xls", StringComparison.OrdinalIgnoreCase), SaveDG.FileName, SaveDG.FileName & ".xls"))
        End If
    End Sub

    Private Sub PrintMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AppSettings.copytoclip(_gridView, "", Me)
    End Sub

    Private Sub Input_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Character 13 is Enter; sending a Tab moves focus to the next control.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub SearchTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Reloads the grid with the default filter on every change of the text. The typed text
        ' does not go into the query.
        LoadData(AppSettings.DefaultFilter)
    End Sub

    Private Sub SearchComboBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

        ' sender is late-bound here. The first entry is chosen only when the list has items and
        ' none is selected yet.
        If (sender.Items.Count > 0 And sender.SelectedIndex = -1) Then sender.SelectedIndex = 0
        sender.IntegralHeight = True
    End Sub

    Private Sub ReloadButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Passing an empty filter drops the default filter, so the grid shows every row whose
        ' parentid is 0.
        LoadData("")
    End Sub

    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        'Help
        If e.KeyCode = Keys.F1 Then
            ' F1 shows the focused row's Office No. in a message box.
            MsgBox(_gridView.GetFocusedRowCellValue("Office No."))
        End If
    End Sub

End Class

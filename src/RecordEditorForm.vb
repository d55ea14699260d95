''' <summary>
''' Keeps vehicle rows through a grid and an editor panel. ResetToBrowseMode loads the grid from
''' vw_Vehicles and the zone list from tbl_Zones. A click or arrow key on the grid copies the
''' focused row into the inputs through PopulateFieldsFromGrid, and Add or Edit unlocks them. Save
''' validates, then InsertRecord or UpdateRecord sends every field to a stored procedure.
''' SaveSubRecords and SaveDetailRecords then write the account, cost and capacity rows. The shared
''' sqlstr, ds, ds2 and x1 serve all methods, and newMode (-1 browse, 1 add, 0 edit) picks the save
''' path, duplicate check and exit prompt.
''' </summary>
Public Class RecordEditorForm
#Region "DB"
    ''' <summary>
    ''' Holds the grid's rows. LoadGridData empties and refills this same DataSet, so the grid is
    ''' always rebound to one object.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Holds the zone list bound to _categoryComboBox. LoadComboData empties it before each refill.
    ''' </summary>
    Dim ds2 As New DataSet
    Dim x1 As New DataAccess3

    ''' <summary>
    ''' Shared statement buffer. Each method overwrites it just before use, so after any call it
    ''' holds only the last statement that call built.
    ''' </summary>
    Dim sqlstr As String
#End Region
    ''' <summary>
    ''' -1 while browsing, 1 after EnterAddMode, 0 after EnterEditMode. FinishEditing, CancelEditing
    ''' and ResetForm put it back to -1. The save handler, IsDuplicateCode, SaveDetailRecords,
    ''' CloseForm and the zone Validating handler all branch on it.
    ''' </summary>
    Dim newMode As Integer = -1
    ''' <summary>
    ''' Receives the No value found by the last lookup in IsDuplicateCode, not a row ID.
    ''' </summary>
    Dim currentRowId As String
    Dim editCode As String
    Dim isChanged As Boolean = False
    ''' <summary>
    ''' Stays empty until ResetToBrowseMode sets it. UpdateCodeSequence puts it in front of the
    ''' zero-padded number.
    ''' </summary>
    Dim codePrefix As String = ""

    ''' <summary>
    ''' Called at the end of LoadGridData after the view is bound, so every column named here comes
    ''' from vw_Vehicles. It hides the fields not meant for browsing and renames the captions of the
    ''' rest.
    ''' </summary>
    Public Sub ConfigureGridColumns()

        ' ID and TRNo are hidden, not removed, because PopulateFieldsFromGrid still reads them
        ' from the focused row.
        _dataGridView.Columns("ID").Visible = False
        _dataGridView.Columns("TRNo").Visible = False
        _dataGridView.Columns("No").Caption = "TR No"
        _dataGridView.Columns("VehicleName").Caption = "Vehicle Name"
        _dataGridView.Columns("ZoneID").Visible = False
        _dataGridView.Columns("ZoneName").Caption = "Zone"
        _dataGridView.Columns("Model").Visible = False
        _dataGridView.Columns("Make").Visible = False
        _dataGridView.Columns("Color").Visible = False
        _dataGridView.Columns("ChassisNo").Visible = False
        _dataGridView.Columns("EngineNo").Visible = False
        _dataGridView.Columns("PlateNo").Visible = False
        _dataGridView.Columns("Insurance").Visible = False
        _dataGridView.Columns("Permit").Visible = False
        _dataGridView.Columns("Fuel").Visible = False
        _dataGridView.Columns("Capacity").Visible = False
        _dataGridView.Columns("RegDate").Visible = False
        _dataGridView.Columns("ExpDate").Visible = False
        _dataGridView.Columns("Supplier").Visible = False
        _dataGridView.Columns("Contact").Visible = False
        _dataGridView.Columns("Status").Visible = False
        _dataGridView.Columns("VType").Caption = "Vehicle Type"
        _dataGridView.Columns("Depart").Caption = "Department"
        _dataGridView.Columns("StartIdle").Visible = False
        _dataGridView.Columns("InternalNo").Visible = False
        _dataGridView.Columns("AddedTime").Caption = "Add Time"
        _dataGridView.Columns("Destination").Visible = False
        _dataGridView.Columns("FinishKPM").Visible = False
        _dataGridView.Columns("DriverPostName").Visible = False
        _dataGridView.Columns("FinishIdle").Visible = False
        _dataGridView.Columns("Note1").Visible = False
        _dataGridView.Columns("Note2").Visible = False
        _dataGridView.Columns("Note3").Visible = False
        _dataGridView.Columns("Note4").Visible = False
        _dataGridView.Columns("Note5").Visible = False
        _dataGridView.Columns("Completed").Visible = False
        _dataGridView.Columns("BranchNo").Visible = False
        _dataGridView.Columns("Active").Visible = False

    End Sub


    ''' <summary>
    ''' Rebuilds the branch-filtered query, refills ds, rebinds the grid, sizes the columns, adds a
    ''' count footer, then applies the column settings and the stored layout. ResetToBrowseMode,
    ''' FinishEditing, CancelEditing and the refresh button all rely on it to show the current
    ''' table.
    ''' </summary>
    Public Sub LoadGridData()

        ' Drops the previous result so the refill does not sit on top of old rows.
        ds.Clear()

        ' Stays empty unless the branch restriction below applies, and then it adds nothing to the
        ' query.
        Dim v As String = ""

        ' When pn.bwie is "No" this clause is ANDed on. Together with the OR below it keeps only
        ' rows of branch pn.BranchNo, so shared rows from other branches drop out.
        If pn.bwie = "No" Then
            v = v & " And vw_Vehicles.BranchNo = " & pn.BranchNo
        End If

        ' Example with pn.BranchNo = 3 and pn.bwie = "No": WHERE (BranchNo = 3 OR Shared = 1) And
        ' vw_Vehicles.BranchNo = 3 ORDER BY ID DESC. With any other pn.bwie, the rows of branch 3
        ' plus every shared row come back. In both cases the newest IDs are listed first.
        sqlstr = "SELECT * FROM vw_Vehicles WHERE (BranchNo = " & pn.BranchNo & " OR Shared = 1)" & v & " ORDER BY ID DESC"

        x1.FillDataSet(sqlstr, ds)
        ' Binding to the DefaultView of table 0 means the grid shows whatever ds holds after the
        ' fill.
        _dataGrid.DataSource = ds.Tables(0).DefaultView
        ' Turning auto width off lets BestFitColumns size each column to its contents instead of
        ' stretching all columns to the grid's width.
        _dataGridView.OptionsView.ColumnAutoWidth = False
        _dataGridView.BestFitColumns()
        ' A Count summary on the "Finish Time" column puts the number of rows in the footer, shown
        ' bare by the "{0}" format. The view must expose a column with exactly that name.
        _dataGridView.Columns.Item("Finish Time").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        _dataGridView.Columns.Item("Finish Time").SummaryItem.DisplayFormat = "{0}"

        ' The columns are configured after the summary is set. pn.LoadGridLayout runs last, with
        ' the same key that _showDetailsMenuItem_Click passes to pn.ShowGridMenu.
        Call ConfigureGridColumns()
        pn.LoadGridLayout(_dataGridView, "GALTALIN_JL")

    End Sub

    Public Sub LoadComboData()
        ds2.Clear()

        sqlstr = "SELECT ID, ZoneName FROM tbl_Zones"
        x1.FillDataSet(sqlstr, ds2)
        _categoryComboBox.DataSource = ds2.Tables(0).DefaultView

        _categoryComboBox.DisplayMember = "ZoneName"
        _categoryComboBox.ValueMember = "ID"
    End Sub

    ''' <summary>
    ''' Creates the vehicle through sp_InsertVehicle. Then, lacking an ID from the procedure, it
    ''' looks the new row up by name to add its account and cost rows. It looks the row up again by
    ''' code to add its capacity row. Many procedure inputs are fixed: empty strings, null dates,
    ''' Status "Active", Completed 0, Active True and the current branch.
    ''' </summary>
    Public Sub InsertRecord()
        x1.SetCommand("sp_InsertVehicle", CommandKind.StoredProcedure)
        ' Val takes the leading number of the label text, so "17" gives 17 and an empty label
        ' gives 0.
        x1.AddParameter("@TRNo", SqlDataType.int, Val(_recordIdLabel.Text), ParamDirection.Input, True)
        x1.AddParameter("@No", SqlDataType.varchar, Trim(_codeTextBox.Text), ParamDirection.Input, True)
        x1.AddParameter("@VehicleName", SqlDataType.varchar, Trim(_nameTextBox.Text), ParamDirection.Input, True)
        ' The save handler has already refused an empty zone, so SelectedValue here is a zone ID.
        x1.AddParameter("@ZoneID", SqlDataType.int, _categoryComboBox.SelectedValue, ParamDirection.Input, True)
        x1.AddParameter("@Model", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Make", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Color", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@ChassisNo", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@EngineNo", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@PlateNo", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Insurance", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Permit", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Fuel", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Capacity", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The two dates go as DBNull rather than as empty strings, so the procedure receives null
        ' dates.
        x1.AddParameter("@RegDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        x1.AddParameter("@ExpDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        x1.AddParameter("@Supplier", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Contact", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Status", SqlDataType.varchar, "Active", ParamDirection.Input, True)
        x1.AddParameter("@VType", SqlDataType.varchar, _typeComboBox.Text, ParamDirection.Input, True)
        ' Controls map to columns that do not match their names: short code to Depart,
        ' abbreviation to StartIdle, region to InternalNo, comment to Destination, title to
        ' FinishKPM, owner to DriverPostName and remarks to FinishIdle. UpdateRecord and
        ' PopulateFieldsFromGrid use the same pairs, so a change must be made in all three.
        x1.AddParameter("@Depart", SqlDataType.varchar, Trim(_shortCodeTextBox.Text), ParamDirection.Input, True)
        x1.AddParameter("@StartIdle", SqlDataType.varchar, Trim(_abbreviationTextBox.Text), ParamDirection.Input, True)
        x1.AddParameter("@InternalNo", SqlDataType.varchar, Trim(_regionTextBox.Text), ParamDirection.Input, True)
        x1.AddParameter("@Note1", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Destination", SqlDataType.varchar, Trim(_commentTextBox.Text), ParamDirection.Input, True)
        x1.AddParameter("@FinishKPM", SqlDataType.varchar, Trim(_titleTextBox.Text), ParamDirection.Input, True)
        x1.AddParameter("@DriverPostName", SqlDataType.varchar, Trim(_ownerTextBox.Text), ParamDirection.Input, True)
        x1.AddParameter("@FinishIdle", SqlDataType.varchar, Trim(_remarksTextBox.Text), ParamDirection.Input, True)
        x1.AddParameter("@Note2", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Note3", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Note4", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Note5", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Note6", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Completed", SqlDataType.int, 0, ParamDirection.Input, True)
        x1.AddParameter("@BranchNo", SqlDataType.int, pn.BranchNo, ParamDirection.Input, True)
        x1.AddParameter("@Active", SqlDataType.Bit, True, ParamDirection.Input, True)
        x1.ExecuteCommand()

        ' The new ID is taken as the highest ID with the same trimmed name. The row just inserted
        ' guarantees a match. Single quotes are doubled for the literal, so Van 'A' is written as
        ' N'Van ''A'''.
        sqlstr = "SELECT MAX(ID) FROM tbl_Vehicles WHERE VehicleName = N'" & Replace(Trim(_nameTextBox.Text), "'", "''") & "'"
        Dim newId As Integer = CInt(x1.byob(sqlstr))
        SaveSubRecords(newId)
        ' A capacity row is written only for a non-zero amount; blank and "0" both give Val 0.
        ' This lookup matches on the code rather than the name. Because newMode is 1 here,
        ' SaveDetailRecords skips its delete.
        If Val(_amountTextBox.Text) <> 0 Then
            sqlstr = "SELECT MAX(ID) FROM tbl_Vehicles WHERE No = '" & Replace(Trim(_codeTextBox.Text), "'", "''") & "'"
            SaveDetailRecords(CInt(x1.byob(sqlstr)))
        End If
    End Sub

    ''' <summary>
    ''' Branches on the zone's display text. "Internal" writes one cost row and one 'Fuel' account,
    ''' "External" writes a 'Rent' and an 'Income' account, and any other zone writes nothing. Each
    ''' row is named after the trimmed vehicle name and linked by vehicleId.
    ''' </summary>
    Public Sub SaveSubRecords(ByVal vehicleId As Integer)
        Select Case _categoryComboBox.Text
            Case "Internal"
                sqlstr = "INSERT INTO tbl_VehicleCosts (CostName, VehicleID) VALUES (N'" & Replace(Trim(_nameTextBox.Text), "'", "''") & "', " & vehicleId & ")"
                x1.ExecuteNonQuery(sqlstr)
                sqlstr = "INSERT INTO tbl_VehicleAccounts (AccountName, VehicleID, AccountType) VALUES (N'" & Replace(Trim(_nameTextBox.Text), "'", "''") & "', " & vehicleId & ", 'Fuel')"
                x1.ExecuteNonQuery(sqlstr)
            Case "External"
                sqlstr = "INSERT INTO tbl_VehicleAccounts (AccountName, VehicleID, AccountType) VALUES (N'" & Replace(Trim(_nameTextBox.Text), "'", "''") & "', " & vehicleId & ", 'Rent')"
                x1.ExecuteNonQuery(sqlstr)
                sqlstr = "INSERT INTO tbl_VehicleAccounts (AccountName, VehicleID, AccountType) VALUES (N'" & Replace(Trim(_nameTextBox.Text), "'", "''") & "', " & vehicleId & ", 'Income')"
                x1.ExecuteNonQuery(sqlstr)
        End Select
    End Sub

    ''' <summary>
    ''' In edit mode the vehicle's old capacity rows are deleted first, so a save replaces them
    ''' instead of adding to them. Only the UOM texts "Number" and "M.Ton" insert a row. Any other
    ''' text after an edit-mode delete leaves the vehicle with no capacity row.
    ''' </summary>
    Public Sub SaveDetailRecords(ByVal vehicleId As Integer)
        ' The capacity table lives in the database named in the pn.RoleDatabases row at the current role's
        ' index. PopulateFieldsFromGrid reads it through the same row.
        Dim dbName As String = CStr(pn.RoleDatabases.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)("DBName"))
        If newMode = 0 Then
            sqlstr = "DELETE FROM " & dbName & ".dbo.tbl_VehicleCapacity WHERE VehicleID = " & vehicleId
            x1.ExecuteNonQuery(sqlstr)
        End If
        Select Case _activeComboBox.Text
            Case "Number"
                ' Math.Abs keeps the stored capacity non-negative. An amount of "-12.5" gives Val
                ' -12.5 and is inserted as 12.5.
                sqlstr = "INSERT INTO " & dbName & ".dbo.tbl_VehicleCapacity (VehicleID, Capacity, UOM) VALUES (" & vehicleId & ", " & Math.Abs(Val(_amountTextBox.Text)) & ", 'Number')"
                x1.ExecuteNonQuery(sqlstr)
            Case "M.Ton"
                sqlstr = "INSERT INTO " & dbName & ".dbo.tbl_VehicleCapacity (VehicleID, Capacity, UOM) VALUES (" & vehicleId & ", " & Math.Abs(Val(_amountTextBox.Text)) & ", 'M.Ton')"
                x1.ExecuteNonQuery(sqlstr)
        End Select
    End Sub

    Public Sub UpdateRecord()
        x1.SetCommand("sp_UpdateVehicle", CommandKind.StoredProcedure)
        x1.AddParameter("@TRNo", SqlDataType.int, Val(_recordIdLabel.Text), ParamDirection.Input, True)
        x1.AddParameter("@No", SqlDataType.varchar, Trim(_codeTextBox.Text), ParamDirection.Input, True)
        x1.AddParameter("@VehicleName", SqlDataType.varchar, Trim(_nameTextBox.Text), ParamDirection.Input, True)
        x1.AddParameter("@ZoneID", SqlDataType.int, _categoryComboBox.SelectedValue, ParamDirection.Input, True)
        x1.AddParameter("@Model", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Make", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Color", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@ChassisNo", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@EngineNo", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@PlateNo", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Insurance", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Permit", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Fuel", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Capacity", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@RegDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        x1.AddParameter("@ExpDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        x1.AddParameter("@Supplier", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Contact", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Status", SqlDataType.varchar, "Active", ParamDirection.Input, True)
        x1.AddParameter("@VType", SqlDataType.varchar, _typeComboBox.Text, ParamDirection.Input, True)
        x1.AddParameter("@Depart", SqlDataType.varchar, Trim(_shortCodeTextBox.Text), ParamDirection.Input, True)
        x1.AddParameter("@StartIdle", SqlDataType.varchar, Trim(_abbreviationTextBox.Text), ParamDirection.Input, True)
        x1.AddParameter("@InternalNo", SqlDataType.varchar, Trim(_regionTextBox.Text), ParamDirection.Input, True)
        x1.AddParameter("@Note1", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Destination", SqlDataType.varchar, Trim(_commentTextBox.Text), ParamDirection.Input, True)
        x1.AddParameter("@FinishKPM", SqlDataType.varchar, Trim(_titleTextBox.Text), ParamDirection.Input, True)
        x1.AddParameter("@DriverPostName", SqlDataType.varchar, Trim(_ownerTextBox.Text), ParamDirection.Input, True)
        x1.AddParameter("@FinishIdle", SqlDataType.varchar, Trim(_remarksTextBox.Text), ParamDirection.Input, True)
        x1.AddParameter("@Note2", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Note3", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Note4", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Note5", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Note6", SqlDataType.varchar, "", ParamDirection.Input, True)
        x1.AddParameter("@Completed", SqlDataType.int, 0, ParamDirection.Input, True)
        x1.AddParameter("@BranchNo", SqlDataType.int, pn.BranchNo, ParamDirection.Input, True)
        x1.AddParameter("@Active", SqlDataType.Bit, True, ParamDirection.Input, True)
        ' _statusLabel holds the row ID that PopulateFieldsFromGrid copied from the grid, while
        ' _recordIdLabel holds TRNo. The two must not be swapped.
        x1.AddParameter("@ID", SqlDataType.int, Val(_statusLabel.Text), ParamDirection.Input, True)
        x1.ExecuteCommand()

        sqlstr = "SELECT COUNT(*) FROM tbl_VehicleAccounts WHERE VehicleID = " & Val(_statusLabel.Text)
        ' A count of zero means SaveSubRecords never ran for this vehicle, so it runs now using
        ' the zone text. A vehicle that already has accounts gets none added.
        If Not x1.byob(sqlstr) > 0 Then
            SaveSubRecords(CInt(Val(_statusLabel.Text)))
        End If
        SaveDetailRecords(CInt(Val(_statusLabel.Text)))
    End Sub

    Public Sub DeleteRecord()
        ' Account, cost and capacity rows go before the vehicle row they point to.
        sqlstr = "DELETE FROM tbl_VehicleAccounts WHERE VehicleID = " & Val(_statusLabel.Text)
        x1.ExecuteNonQuery(sqlstr)
        sqlstr = "DELETE FROM tbl_VehicleCosts WHERE VehicleID = " & Val(_statusLabel.Text)
        x1.ExecuteNonQuery(sqlstr)
        ' The capacity delete reaches the same role database that SaveDetailRecords writes to.
        Dim dbName As String = CStr(pn.RoleDatabases.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)("DBName"))
        sqlstr = "DELETE FROM " & dbName & ".dbo.tbl_VehicleCapacity WHERE VehicleID = " & Val(_statusLabel.Text)
        x1.ExecuteNonQuery(sqlstr)
        sqlstr = "DELETE FROM tbl_Vehicles WHERE ID = " & Val(_statusLabel.Text)
        x1.ExecuteNonQuery(sqlstr)
    End Sub

    ''' <summary>
    ''' The next TRNo is the branch's highest TRNo plus one; ISNULL turns an empty branch into 1.
    ''' The code pads that number with zeros to five digits after the prefix. TRNo 42 becomes
    ''' "TR00042", and 12345 becomes "TR12345".
    ''' </summary>
    Public Sub UpdateCodeSequence()

        _recordIdLabel.Text = CStr(x1.byob("SELECT ISNULL(MAX(TRNo), 0) + 1 FROM tbl_Vehicles WHERE BranchNo = " & pn.BranchNo))
        _codeTextBox.Text = codePrefix & StrDup(5 - Trim(_recordIdLabel.Text).Length, "0") & Trim(_recordIdLabel.Text)

    End Sub

    ''' <summary>
    ''' When pn.bwbg is "Yes" the check is skipped and every code is accepted. Otherwise a code
    ''' counts as taken when another row of the current branch has the same No. The lookup's result
    ''' is compared with the trimmed input.
    ''' </summary>
    Public Function IsDuplicateCode() As Boolean
        If pn.bwbg = "Yes" Then
            Return False
        End If

        ' In add mode every row of the branch counts against the new code.
        If newMode = 1 Then
            currentRowId = CStr(x1.byob("SELECT No FROM tbl_Vehicles WHERE BranchNo = " & pn.BranchNo & " AND No = '" & Replace(Trim(_codeTextBox.Text), "'", "''") & "'"))
            If Trim(_codeTextBox.Text) = currentRowId Then
                Return True
            Else
                Return False
            End If
        Else
            ' In edit mode the row being edited is excluded by its ID, so saving a vehicle with
            ' its own unchanged code is not reported as a duplicate.
            currentRowId = CStr(x1.byob("SELECT No FROM tbl_Vehicles WHERE BranchNo = " & pn.BranchNo & " AND ID <> " & Val(_statusLabel.Text) & " AND No = '" & Replace(Trim(_codeTextBox.Text), "'", "''") & "'"))
            If Trim(_codeTextBox.Text) = currentRowId Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Copies the focused grid row into the editor. Capacity and UOM are not in the view; they are
    ''' read from the role database's capacity table with two separate lookups by vehicle ID.
    ''' Negative row handles do not point to data rows, so nothing is copied for them.
    ''' </summary>
    Public Sub PopulateFieldsFromGrid()
        If _dataGridView.FocusedRowHandle >= 0 Then
            _statusLabel.Text = CStr(_dataGridView.GetFocusedRowCellValue("ID"))
            _recordIdLabel.Text = CStr(_dataGridView.GetFocusedRowCellValue("TRNo"))
            _codeTextBox.Text = CStr(_dataGridView.GetFocusedRowCellValue("No"))
            _nameTextBox.Text = CStr(_dataGridView.GetFocusedRowCellValue("VehicleName"))
            ' Setting SelectedValue to the row's ZoneID selects the zone item whose ID matches,
            ' through ValueMember.
            _categoryComboBox.SelectedValue = _dataGridView.GetFocusedRowCellValue("ZoneID")
            _typeComboBox.Text = CStr(_dataGridView.GetFocusedRowCellValue("VType"))
            _shortCodeTextBox.Text = CStr(_dataGridView.GetFocusedRowCellValue("Depart"))
            _abbreviationTextBox.Text = CStr(_dataGridView.GetFocusedRowCellValue("StartIdle"))
            _regionTextBox.Text = CStr(_dataGridView.GetFocusedRowCellValue("InternalNo"))
            _commentTextBox.Text = CStr(_dataGridView.GetFocusedRowCellValue("Destination"))
            _titleTextBox.Text = CStr(_dataGridView.GetFocusedRowCellValue("FinishKPM"))
            _ownerTextBox.Text = CStr(_dataGridView.GetFocusedRowCellValue("DriverPostName"))
            _remarksTextBox.Text = CStr(_dataGridView.GetFocusedRowCellValue("FinishIdle"))
            Dim dbName As String = CStr(pn.RoleDatabases.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)("DBName"))
            sqlstr = "SELECT Capacity FROM " & dbName & ".dbo.tbl_VehicleCapacity WHERE VehicleID = " & Val(_statusLabel.Text)
            _amountTextBox.Text = CStr(x1.byob(sqlstr))
            sqlstr = "SELECT UOM FROM " & dbName & ".dbo.tbl_VehicleCapacity WHERE VehicleID = " & Val(_statusLabel.Text)
            _activeComboBox.Text = CStr(x1.byob(sqlstr))
        End If
    End Sub

    ''' <summary>
    ''' Autocomplete draws only on the zone names already in the list, so the entries LoadComboData
    ''' loaded are the only suggestions.
    ''' </summary>
    Private Sub RecordEditorForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        _categoryComboBox.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        _categoryComboBox.AutoCompleteSource = AutoCompleteSource.ListItems

        ' When pn.StartInAddMode is set the form opens straight in add mode. The browse reset runs first so
        ' the grid, zone list and code prefix are loaded.
        If pn.StartInAddMode Then
            ResetToBrowseMode()

            EnterAddMode()


        Else
            ResetToBrowseMode()


        End If


    End Sub

#Region "BUTTONS"

    ''' <summary>
    ''' VB's And evaluates both sides, so pn.HasAccess is called even when the role index is 0.
    ''' </summary>
    Private Sub _addButton_Click(sender As Object, e As EventArgs) Handles _addButton.Click
        ' Roles other than the first need the pn.HasAccess grant before the add permission is even
        ' checked.
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And pn.HasAccess("rjwsdmcyway") = False Then
            MsgBox("Sorry You Can Not Call Driver from other Branch", MsgBoxStyle.Information)
        Else
            If pn.CanAdd("suwadqfjer") = False Then
                MsgBox("Sorry You Do not Have Pemission To Add !", MsgBoxStyle.Information)
            Else
                EnterAddMode()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same branch gate as Add, then the edit permission. The button is enabled only after a grid
    ''' click or key has loaded a row into the fields.
    ''' </summary>
    Private Sub _editButton_Click(sender As Object, e As EventArgs) Handles _editButton.Click

        If (My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0) And (pn.HasAccess("rjwsdmcyway") = False) Then
            MsgBox("Sorry You Can Not Call Driver from other Branch", MsgBoxStyle.Information)
        Else
            If (pn.CanEdit("suwadqfjer") = False) Then
                MsgBox("Sorry You Do not Have Pemission To Edit !", MsgBoxStyle.Information)
            Else
                EnterEditMode()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Checks run in order: code, name, zone, duplicate code, then UOM. The first failure shows its
    ''' message and focuses its control, and nothing is saved. Once all pass, newMode 1 inserts and
    ''' any other mode updates. FinishEditing then reloads the grid and clears the inputs.
    ''' </summary>
    Private Sub _saveButton_Click(sender As Object, e As EventArgs) Handles _saveButton.Click
        If Trim(_codeTextBox.Text) = "" Then
            MsgBox("Please Enter TR No !", MsgBoxStyle.Information)
            _codeTextBox.Focus()
        ElseIf Trim(_nameTextBox.Text) = "" Then
            MsgBox("Please Enter Vehicle Name !", MsgBoxStyle.Information)
            _nameTextBox.Focus()
        ElseIf _categoryComboBox.SelectedIndex = -1 Or Trim(_categoryComboBox.Text) = "" Then
            MsgBox("Please Select Zone !", MsgBoxStyle.Information)
            _categoryComboBox.Focus()
        ElseIf IsDuplicateCode() Then
            MsgBox("This TR No Already Exists !", MsgBoxStyle.Critical)
            _codeTextBox.Focus()
        ElseIf Val(_amountTextBox.Text) <> 0 AndAlso (_activeComboBox.SelectedIndex = -1 Or Trim(_activeComboBox.Text) = "") Then
            MsgBox("Please Select UOM !", MsgBoxStyle.Information)
            _activeComboBox.Focus()
        Else
            If newMode = 1 Then
                InsertRecord()
            Else
                UpdateRecord()
            End If
            FinishEditing()
        End If
    End Sub

    ''' <summary>
    ''' After the branch gate, permission check and Yes/No prompt, the vehicle is deleted only when
    ''' no trip refers to it. CancelEditing then reloads the grid and clears the fields.
    ''' </summary>
    Private Sub _deleteButton_Click(sender As Object, e As EventArgs) Handles _deleteButton.Click

        If (My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0) And (pn.HasAccess("rjwsdmcyway") = False) Then
            MsgBox("Sorry You Can Not Call Driver from other Branch", MsgBoxStyle.Information)
        Else
            If (pn.CanDelete("suwadqfjer") = False) Then
                MsgBox("Sorry You Do not Have Permission To Print TR !", MsgBoxStyle.Information)
            Else
                If MsgBox("Do you Want To Print This TR ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' A trip counts whether it uses this ID as its vehicle or as its trailer. A
                    ' count of 1 or more blocks the delete.
                    sqlstr = "SELECT COUNT(*) FROM tbl_Trips WHERE VehicleID = " & Val(_statusLabel.Text) & " OR TrailerID = " & Val(_statusLabel.Text)
                    If x1.byob(sqlstr) > 0 Then
                        MsgBox("Sorry This Vehicle Is Used And Can Not Be Deleted !", MsgBoxStyle.Information)
                    Else
                        DeleteRecord()
                        CancelEditing()
                    End If
                End If
            End If
        End If


    End Sub

    Private Sub _clearButton_Click(sender As Object, e As EventArgs) Handles _clearButton.Click
        ResetForm()
    End Sub

    Private Sub _closeButton_Click(sender As Object, e As EventArgs) Handles _closeButton.Click
        CloseForm()
    End Sub

    ''' <summary>
    ''' Reloads only the grid; the editor fields and newMode stay as they are.
    ''' </summary>
    Private Sub _refreshButton_Click(sender As Object, e As EventArgs) Handles _refreshButton.Click
        LoadGridData()
    End Sub

    ''' <summary>
    ''' In browse mode the form closes at once; in add or edit mode the user must confirm.
    ''' pn.StartInAddMode is set to False whatever the answer, so the next load of the form opens in
    ''' browse mode unless it is set again.
    ''' </summary>
    Public Sub CloseForm()
        Select Case newMode
            Case -1
                Me.Close()
            Case Else
                If MsgBox("Do You Want To EXIT ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Me.Close()
                End If
        End Select

        pn.StartInAddMode = False
    End Sub

    ''' <summary>
    ''' The prefix is set before any code is generated. Setting UOM index 0 requires that combo to
    ''' have items. The grid and zones are loaded, and then only Add, Clear and Close are enabled
    ''' with the inputs locked.
    ''' </summary>
    Public Sub ResetToBrowseMode()

        codePrefix = "TR"
        _activeComboBox.SelectedIndex = 0
        LoadGridData()
        LoadComboData()

        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _clearButton.Enabled = True
        _closeButton.Enabled = True

        _dataGrid.Enabled = True
        _inputGroupBox.Enabled = False
    End Sub

    ''' <summary>
    ''' Unlocks the inputs, fills the next TRNo and code, and selects the first zone, which needs
    ''' LoadComboData to have run. The other inputs are not cleared here; they keep whatever the
    ''' last FinishEditing, CancelEditing or ResetForm left.
    ''' </summary>
    Public Sub EnterAddMode()

        _inputGroupBox.Enabled = True
        _dataGrid.Enabled = False

        _addButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _clearButton.Enabled = True
        _closeButton.Enabled = True

        _categoryComboBox.Enabled = True
        UpdateCodeSequence()

        _nameTextBox.Focus()
        _categoryComboBox.SelectedIndex = 0

        ' newMode is set last, so the Validating handler's "Internal"/"External" type preset
        ' applies only once the form is fully in add mode.
        newMode = 1

    End Sub


    ''' <summary>
    ''' Edits whatever PopulateFieldsFromGrid last loaded. The zone combo is locked, so the zone
    ''' that SaveSubRecords branches on cannot change during an edit.
    ''' </summary>
    Public Sub EnterEditMode()

        _inputGroupBox.Enabled = True
        _dataGrid.Enabled = False

        _addButton.Enabled = False
        _editButton.Enabled = False
        _saveButton.Enabled = True
        _deleteButton.Enabled = False
        _clearButton.Enabled = True
        _closeButton.Enabled = True


        _categoryComboBox.Enabled = False

        newMode = 0
        editCode = Trim(_codeTextBox.Text)
        _nameTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Reloads the grid first so the saved row appears, then locks the inputs and clears the text
    ''' fields and the zone. The ID labels and the type and UOM combos keep their values.
    ''' </summary>
    Public Sub FinishEditing()

        LoadGridData()
        _inputGroupBox.Enabled = False
        _dataGrid.Enabled = True

        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _clearButton.Enabled = True
        _closeButton.Enabled = True
        _addButton.Focus()

        _codeTextBox.Clear()
        _nameTextBox.Clear()
        _categoryComboBox.SelectedIndex = -1
        _shortCodeTextBox.Clear()
        _abbreviationTextBox.Clear()
        _regionTextBox.Clear()
        _commentTextBox.Clear()
        _titleTextBox.Clear()
        _ownerTextBox.Clear()
        _remarksTextBox.Clear()
        _amountTextBox.Clear()

        newMode = -1
    End Sub

    ''' <summary>
    ''' Runs the same steps as FinishEditing. The delete handler uses it to refresh the grid after a
    ''' row is removed.
    ''' </summary>
    Public Sub CancelEditing()

        LoadGridData()
        _inputGroupBox.Enabled = False
        _dataGrid.Enabled = True

        _addButton.Enabled = True
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _clearButton.Enabled = True
        _closeButton.Enabled = True
        _addButton.Focus()

        _codeTextBox.Clear()
        _nameTextBox.Clear()
        _categoryComboBox.SelectedIndex = -1
        _shortCodeTextBox.Clear()
        _abbreviationTextBox.Clear()
        _regionTextBox.Clear()
        _commentTextBox.Clear()
        _titleTextBox.Clear()
        _ownerTextBox.Clear()
        _remarksTextBox.Clear()
        _amountTextBox.Clear()

        newMode = -1
    End Sub

    ''' <summary>
    ''' Unlike FinishEditing and CancelEditing, it does not reload the grid, and it disables Clear
    ''' until a grid row is picked again.
    ''' </summary>
    Public Sub ResetForm()

        _inputGroupBox.Enabled = False
        _dataGrid.Enabled = True

        _addButton.Enabled = True
        _addButton.Focus()
        _editButton.Enabled = False
        _saveButton.Enabled = False
        _deleteButton.Enabled = False
        _clearButton.Enabled = False
        _closeButton.Enabled = True

        newMode = -1

        _codeTextBox.Clear()
        _nameTextBox.Clear()
        _categoryComboBox.SelectedIndex = -1
        _shortCodeTextBox.Clear()
        _abbreviationTextBox.Clear()
        _regionTextBox.Clear()
        _commentTextBox.Clear()
        _titleTextBox.Clear()
        _ownerTextBox.Clear()
        _remarksTextBox.Clear()
        _amountTextBox.Clear()
    End Sub

#End Region

    ''' <summary>
    ''' Loading a row disables Add, so starting a new record from here first needs Clear, which
    ''' re-enables Add through ResetForm.
    ''' </summary>
    Private Sub _dataGridView_Click(sender As Object, e As EventArgs) Handles _dataGridView.Click
        If _dataGridView.GetSelectedRows().Length <> 0 Then
            PopulateFieldsFromGrid()
            _clearButton.Enabled = True
            _editButton.Enabled = True
            _deleteButton.Enabled = True
            _saveButton.Enabled = False
            _addButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Loads the row, then applies the same branch and edit checks as the Edit button before
    ''' entering edit mode directly.
    ''' </summary>
    Private Sub _dataGridView_DoubleClick(sender As Object, e As EventArgs) Handles _dataGridView.DoubleClick
        If _dataGridView.GetSelectedRows().Length <> 0 Then
            PopulateFieldsFromGrid()
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And pn.HasAccess("rjwsdmcyway") = False Then
                MsgBox("Sorry You Can Not Call Driver from other Branch", MsgBoxStyle.Information)
            ElseIf pn.CanEdit("suwadqfjer") = False Then
                MsgBox("Sorry You Do not Have Pemission To Edit !", MsgBoxStyle.Information)
            Else
                EnterEditMode()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Arrow-key moves change the focused row without a click, so the fields are reloaded to stay
    ''' in step with it.
    ''' </summary>
    Private Sub _dataGridView_KeyUp(sender As Object, e As KeyEventArgs) Handles _dataGridView.KeyUp
        If _dataGridView.GetSelectedRows().Length <> 0 Then
            PopulateFieldsFromGrid()
            _clearButton.Enabled = True
            _editButton.Enabled = True
            _deleteButton.Enabled = True
            _saveButton.Enabled = False
            _addButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on only when the field is not blank, which keeps the cursor on a required field.
    ''' </summary>
    Private Sub _codeTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _codeTextBox.KeyPress
        If e.KeyChar = ChrW(13) AndAlso Trim(_codeTextBox.Text) <> "" Then
            _nameTextBox.Focus()
        End If
    End Sub

    Private Sub _nameTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _nameTextBox.KeyPress
        If e.KeyChar = ChrW(13) AndAlso Trim(_nameTextBox.Text) <> "" Then
            _typeComboBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' sender is an Object, so SelectedIndex and Text are resolved late. Enter advances only when
    ''' an item is selected and the text is not blank.
    ''' </summary>
    Private Sub ComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _categoryComboBox.KeyPress, _typeComboBox.KeyPress, _activeComboBox.KeyPress
        If e.KeyChar = ChrW(13) AndAlso Not (sender.SelectedIndex = -1 Or Trim(sender.Text) = "") Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' The amount is optional, so Enter always moves on.
    ''' </summary>
    Private Sub _amountTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _amountTextBox.KeyPress
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Opens the list on entry. If nothing is selected it picks the first item, so just tabbing
    ''' through a combo fills it.
    ''' </summary>
    Private Sub ComboBox_Enter(sender As Object, e As EventArgs) Handles _categoryComboBox.Enter, _typeComboBox.Enter, _activeComboBox.Enter
        sender.DroppedDown = True
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only where an AddHandler attaches it.
    ''' </summary>
    Private Sub ReloadGrid(sender As Object, e As EventArgs)
        LoadGridData()
    End Sub

    Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _remarksTextBox.KeyPress, _ownerTextBox.KeyPress, _titleTextBox.KeyPress, _commentTextBox.KeyPress, _shortCodeTextBox.KeyPress, _regionTextBox.KeyPress, _abbreviationTextBox.KeyPress
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' The highlight set on entry is undone by TextBox_Leave for the same controls.
    ''' </summary>
    Private Sub TextBox_Enter(sender As Object, e As EventArgs) Handles _nameTextBox.Enter, _codeTextBox.Enter, _remarksTextBox.Enter, _ownerTextBox.Enter, _titleTextBox.Enter, _commentTextBox.Enter, _shortCodeTextBox.Enter, _regionTextBox.Enter, _abbreviationTextBox.Enter, _amountTextBox.Enter
        sender.BackColor = Color.Aquamarine
    End Sub

    Private Sub TextBox_Leave(sender As Object, e As EventArgs) Handles _nameTextBox.Leave, _codeTextBox.Leave, _remarksTextBox.Leave, _ownerTextBox.Leave, _titleTextBox.Leave, _commentTextBox.Leave, _shortCodeTextBox.Leave, _regionTextBox.Leave, _abbreviationTextBox.Leave, _amountTextBox.Leave
        sender.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Runs only in add mode. "Internal" presets the type to "Car" and "External" to "Van", the
    ''' same zone names SaveSubRecords branches on; other zones leave the type alone.
    ''' </summary>
    Private Sub _categoryComboBox_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles _categoryComboBox.Validating
        If newMode <> 1 Then
            Exit Sub
        End If
        Select Case _categoryComboBox.Text
            Case "Internal"
                _typeComboBox.Text = "Car"
            Case "External"
                _typeComboBox.Text = "Van"
        End Select
    End Sub

    ''' <summary>
    ''' F1 shows the hidden Note1 of the focused row. Both save paths write Note1 as an empty
    ''' string, so a row saved by this form shows an empty box.
    ''' </summary>
    Private Sub _dataGridView_KeyDown(sender As Object, e As KeyEventArgs) Handles _dataGridView.KeyDown
        If e.KeyCode = Keys.F1 Then
            MsgBox(_dataGridView.GetFocusedRowCellValue("Note1"), MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same layout key as LoadGridData, so both work with one stored layout.
    ''' </summary>
    Private Sub _showDetailsMenuItem_Click(sender As Object, e As EventArgs) Handles _showDetailsMenuItem.Click
        pn.ShowGridMenu(_dataGridView, "GALTALIN_JL", Me)
    End Sub

End Class

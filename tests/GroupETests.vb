' Screens against the SQL Server stand-in (db/E_group.sql): each is opened as the program
' opens it, its input entered and its button pressed, and the result read back from the screen or
' the database.
<Collection("Database")>
Public Class GroupETests

    Public Sub New()
        AppSettings.UserId = "tester"
    End Sub

    ' The main window's first role, with the database the session keeps for it (AppSettings.RoleDatabases).
    Private Shared Sub FirstRoleInApp()
        Dim roles As New DataTable
        roles.Columns.Add("DBName")
        roles.Rows.Add("App")
        AppSettings.RoleDatabases = New DataSet
        AppSettings.RoleDatabases.Tables.Add(roles)
        FirstRole()
    End Sub

    <Fact>
    Public Sub RecordEditorForm_AddsEditsAndDeletesTheVehiclesOfTheBranch()
        ' The tests share one database collection, so each test first empties every table it reads
        ' and seeds its own rows.
        For Each table In {"tbl_Zones", "tbl_Vehicles", "tbl_VehicleCosts", "tbl_VehicleAccounts", "tbl_VehicleCapacity", "tbl_Trips"}
            Exec("DELETE FROM " & table)
        Next
        Exec("INSERT INTO tbl_Zones (ZoneName) VALUES (N'Internal')")
        Exec("INSERT INTO tbl_Zones (ZoneName) VALUES (N'External')")
        ' Three vehicles are seeded: one in branch 1, and two in branch 2, of which only TR00007
        ' has Shared set. With BranchNo 1, the list is expected to show two of them.
        Exec("INSERT INTO tbl_Vehicles (TRNo, [No], VehicleName, BranchNo) VALUES (1, N'TR00001', N'Old truck', 1)")
        Exec("INSERT INTO tbl_Vehicles (TRNo, [No], VehicleName, BranchNo, Shared) VALUES (7, N'TR00007', N'Pool van', 2, 1)")
        Exec("INSERT INTO tbl_Vehicles (TRNo, [No], VehicleName, BranchNo) VALUES (3, N'TR00003', N'Other branch', 2)")
        AppSettings.BranchNo = "1"
        AppSettings.bwie = ""
        AppSettings.bwbg = ""
        ' The right code is used as it stands. Its grant is what lets the add below reach the
        ' editor.
        Grant("suwadqfjer")
        FirstRoleInApp()
        Dim screen = Open(New RecordEditorForm)
        Assert.Equal(2, screen._dataGridView.RowCount)

        ' A new vehicle takes the branch's next TR number and, in the internal zone, a cost row, a
        ' fuel account and its capacity.
        screen._addButton.PerformClick()
        ' Branch 1 already holds TR number 1, so the next number is 2, shown zero-padded to five
        ' digits as TR00002.
        Assert.Equal("TR00002", screen._codeTextBox.Text)
        screen._nameTextBox.Text = "New lorry"
        screen._amountTextBox.Text = "12.5"
        screen._saveButton.PerformClick()
        Assert.Equal(3, screen._dataGridView.RowCount)
        ' The new vehicle is looked up by name so its ID can key the checks on the four tables
        ' that the save fills.
        Dim id = CInt(Query("SELECT ID FROM tbl_Vehicles WHERE VehicleName = 'New lorry'").Rows(0)(0))
        Assert.Equal(2, CInt(Query("SELECT TRNo FROM tbl_Vehicles WHERE ID = " & id).Rows(0)(0)))
        Assert.Equal("Fuel", Query("SELECT AccountType FROM tbl_VehicleAccounts WHERE VehicleID = " & id).Rows(0)(0))
        Assert.Equal(1, Query("SELECT CostName FROM tbl_VehicleCosts WHERE VehicleID = " & id).Rows.Count)
        Assert.Equal(12.5, CDbl(Query("SELECT Capacity FROM tbl_VehicleCapacity WHERE VehicleID = " & id).Rows(0)(0)))

        ' The same TR number is refused.
        screen._addButton.PerformClick()
        ' TR00001 already belongs to the Old truck. Saving this copy must show a refusal, which
        ' Answering dismisses with OK, and insert nothing.
        screen._codeTextBox.Text = "TR00001"
        screen._nameTextBox.Text = "Copy"
        Answering(DialogResult.OK, Sub() screen._saveButton.PerformClick())
        Assert.Equal(0, Query("SELECT ID FROM tbl_Vehicles WHERE VehicleName = 'Copy'").Rows.Count)
        ' Clearing leaves the refused add, so the double-click below starts from an empty editor.
        screen._clearButton.PerformClick()

        ' Double-clicking the newest row opens it for editing with its capacity; the save updates it.
        screen._dataGridView.FocusedRowHandle = 0
        ' The double-click is raised on the grid's first child control, where a user's
        ' double-click on a row would land.
        Raise(screen._dataGrid.Controls(0), "OnDoubleClick", EventArgs.Empty)
        ' The capacity saved earlier as 12.5 comes back into the amount box, which shows the
        ' editor reads tbl_VehicleCapacity as well as tbl_Vehicles.
        Assert.Equal("12.5", screen._amountTextBox.Text)
        screen._nameTextBox.Text = "Renamed lorry"
        screen._amountTextBox.Text = "20"
        screen._saveButton.PerformClick()
        Assert.Equal("Renamed lorry", Query("SELECT VehicleName FROM tbl_Vehicles WHERE ID = " & id).Rows(0)(0))
        Assert.Equal(20.0, CDbl(Query("SELECT Capacity FROM tbl_VehicleCapacity WHERE VehicleID = " & id).Rows(0)(0)))
        ' The edit must update the fuel account in place: exactly one account row remains for the
        ' vehicle after the second save.
        Assert.Equal(1, Query("SELECT ID FROM tbl_VehicleAccounts WHERE VehicleID = " & id).Rows.Count)

        ' A vehicle that a trip names is kept; once the trip is gone it is deleted with its accounts.
        Exec("INSERT INTO tbl_Trips (VehicleID) VALUES (" & id & ")")
        screen._dataGridView.FocusedRowHandle = 0
        Raise(screen._dataGrid.Controls(0), "OnClick", EventArgs.Empty)
        Answering(DialogResult.Yes, Sub() screen._deleteButton.PerformClick())
        Assert.Equal(1, Query("SELECT ID FROM tbl_Vehicles WHERE ID = " & id).Rows.Count)
        Exec("DELETE FROM tbl_Trips")
        ' With the trip gone, the same confirmed delete removes the vehicle and, as the asserts
        ' below check, its accounts, cost row and capacity.
        Answering(DialogResult.Yes, Sub() screen._deleteButton.PerformClick())
        Assert.Equal(0, Query("SELECT ID FROM tbl_Vehicles WHERE ID = " & id).Rows.Count)
        Assert.Equal(0, Query("SELECT ID FROM tbl_VehicleAccounts WHERE VehicleID = " & id).Rows.Count)
        Assert.Equal(0, Query("SELECT CostName FROM tbl_VehicleCosts WHERE VehicleID = " & id).Rows.Count)
        Assert.Equal(0, Query("SELECT Capacity FROM tbl_VehicleCapacity WHERE VehicleID = " & id).Rows.Count)
        ' The grid falls back to the two vehicles it showed when it opened.
        Assert.Equal(2, screen._dataGridView.RowCount)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RecordEditorForm_OpensAnAddInAnotherBranchsRoleOnlyWithTheCrossBranchRight()
        Exec("DELETE FROM tbl_Zones")
        Exec("INSERT INTO tbl_Zones (ZoneName) VALUES (N'Internal')")
        AppSettings.BranchNo = "1"
        AppSettings.bwie = ""
        Grant("suwadqfjer")
        ' The cross-branch right is removed so the first add, made while the selected role is not
        ' the first one, is refused and Save stays disabled.
        Exec("DELETE FROM UserRights WHERE UserId = N'tester' AND RightCode = N'rjwsdmcyway'")
        FirstRoleInApp()
        ' A second role is added and selected, so the session works in a role other than the
        ' first.
        My.Forms.SessionInfo.CurrentRole.Items.Add("Branch")
        My.Forms.SessionInfo.CurrentRole.SelectedIndex = 1
        Dim screen = Open(New RecordEditorForm)
        Answering(DialogResult.OK, Sub() screen._addButton.PerformClick())
        Assert.False(screen._saveButton.Enabled)
        Grant("rjwsdmcyway")
        screen._addButton.PerformClick()
        Assert.True(screen._saveButton.Enabled)
        ' The close asks for confirmation; Yes lets the form hide.
        Answering(DialogResult.Yes, Sub() screen._closeButton.PerformClick())
        Assert.False(screen.Visible)
        ' The roles are rebuilt and the first one is selected again, so later tests in the shared
        ' collection do not start in the added role.
        FirstRoleInApp()
    End Sub

    <Fact>
    Public Sub RecordEntryForm_ListsTheSubDistrictsFoundOnlyTheBranchsForAPeopleFilterUserAndExportsThem()
        Exec("DELETE FROM MasterKecamatan")
        ' Two names start with "Sumber" and both K01 and K03 carry Kd_Kasi B1, so the search and
        ' the branch filter below select different rows.
        Exec("INSERT INTO MasterKecamatan ([Kd Kec], [Nm Kec], Kd_Kasi, Nama_Stat, Kecamatan, [Total Penduduk]) VALUES (N'K01', N'Sumbersari', N'B1', N'Paroki A', N'Sumbersari', 1200)")
        Exec("INSERT INTO MasterKecamatan ([Kd Kec], [Nm Kec], Kd_Kasi, Nama_Stat, Kecamatan, [Total Penduduk]) VALUES (N'K02', N'Sumberjaya', N'B2', N'Paroki B', N'Sumberjaya', 900)")
        Exec("INSERT INTO MasterKecamatan ([Kd Kec], [Nm Kec], Kd_Kasi, Nama_Stat, Kecamatan, [Total Penduduk]) VALUES (N'K03', N'Kaliwates', N'B1', N'Paroki C', N'Kaliwates', 700)")
        ' An empty UserLevel applies no branch filter, so the search alone decides the rows.
        AppSettings.UserLevel = ""
        ' Its open stops at the placeholder names its combos run in place of SQL, so the list is run
        ' as its refresh button and search box run it.
        Dim screen As New RecordEntryForm
        ' "Sumber" matches Sumbersari (K01) and Sumberjaya (K02) but not Kaliwates, giving two
        ' rows with K01 first.
        screen._referenceBox.Text = "Sumber"
        Assert.Equal(2, screen._dataGridView.RowCount)
        Assert.Equal("K01", screen._dataGridView.GetRowCellValue(0, "Kd Kec"))

        ' Under the People Filter level with BranchId B2, only the row whose Kd_Kasi is B2 may
        ' show. That row is K02, Sumberjaya, even though the search text still matches two names.
        AppSettings.UserLevel = "People Filter"
        AppSettings.BranchId = "B2"
        Raise(screen._refreshButton, "OnClick", EventArgs.Empty)
        Assert.Equal(1, screen._dataGridView.RowCount)
        Assert.Equal("Sumberjaya", screen._dataGridView.GetRowCellValue(0, "Kecamatan"))

        ' The export writes the list to the file the user names.
        Dim file = NewFile("kecamatan") & ".xlsx"
        ' ChoosingFile answers the save dialog with this path, and the sheet's cells are then
        ' searched for the remaining row's name.
        ChoosingFile(file, Sub() screen._exportMenuItem.PerformClick())
        Assert.Contains("Sumberjaya", SheetCells(file))
        IO.File.Delete(file)
        screen.Dispose()
        ' AppSettings outlives the test, so the user level is reset for the tests that follow.
        AppSettings.UserLevel = ""
    End Sub

    ' RecordEntryForm5 opened for the payments of a department (the caller's id label) that has two
    ' expense records, beside a record of another department, with the invoice rights.
    Private Shared Function OpenInvoiceImport(ByRef first As Integer) As RecordEntryForm5
        For Each table In {"支出表", "供应商表", "第三方公司协议"}
            Exec("DELETE FROM " & table)
        Next
        ' A single supplier is seeded; the agreement test later picks it by its id.
        Exec("INSERT INTO 供应商表 (供应商名, 供应商简称) VALUES (N'华东物流', N'华东')")
        ' Three expense rows are inserted for departments 5, 5 and 9. Only the two department-5
        ' rows are moved onto the caller's id below.
        For Each dept In {5, 5, 9}
            Exec("INSERT INTO 支出表 (部门id, 发票号, 发票附件名, 发票日期, 收到日期, 发票格式) VALUES (@p0, N'', N'', @p1, @p1, N'')", dept, #3/1/2024#)
        Next
        first = CInt(Query("SELECT MIN(id) FROM 支出表").Rows(0)(0))
        ' Example: if the inserts got ids 10, 11 and 12, first is 10, and rows 10 and 11 get 部门id
        ' 10. Row 12 stays on 9, so a screen opened for id 10 lists two records.
        Exec("UPDATE 支出表 SET 部门id = @p0 WHERE 部门id = 5", first)
        AppSettings.FuncName = "付款登记"
        ' The id label is how the screen learns whose records to list, so it must be set before
        ' Open.
        My.Forms.AltLabelSet.IdLabel.Text = CStr(first)
        For Each code In {"发票管理", "发票引入", "发票引入-修改"}
            Grant(code)
        Next
        FirstRoleInApp()
        Return Open(New RecordEntryForm5)
    End Function

    <Fact>
    Public Sub RecordEntryForm5_ImportsAnInvoiceFileOntoTheCallersRecordAndDeletesARecord()
        Dim folder = NewFile("groupE-")
        ' The 发票引入 subfolder must exist under FileFolder, because the imported file is copied into
        ' it.
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "发票引入"))
        Dim scan = IO.Path.Combine(folder, "scan.jpg")
        ' Three known bytes let the test compare the stored attachment with the file byte for
        ' byte.
        IO.File.WriteAllBytes(scan, {1, 2, 3})
        AppSettings.FileFolder = folder
        Dim first As Integer
        Dim screen = OpenInvoiceImport(first)
        Assert.Equal(2, screen.GridView1.RowCount)

        ' Add opens the file picker; the file picked is sent with the record and copied beside the others.
        ChoosingFile(scan, Sub() screen._addButton.PerformClick())
        Assert.Equal("scan.jpg", screen.TextEdit8.Text)
        ' Pressing BtnSearch sends the record here. Afterwards the row of id first must hold the
        ' file, and the screen must be hidden.
        Answering(DialogResult.OK, Sub() screen.BtnSearch.PerformClick())
        Dim row = Query("SELECT 发票附件名, 发票附件 FROM 支出表 WHERE id = " & first).Rows(0)
        ' The stored name only has to end with _scan.jpg, since something is put in front of the
        ' original name. Exactly one such copy must appear in the folder.
        Assert.EndsWith("_scan.jpg", CStr(row(0)))
        Assert.Single(IO.Directory.GetFiles(IO.Path.Combine(folder, "发票引入"), "*_scan.jpg"))
        Assert.Equal(New Byte() {1, 2, 3}, CType(row(1), Byte()))
        Assert.False(screen.Visible)

        ' A record picked in the list is deleted by its id.
        screen = OpenInvoiceImport(first)
        ' Row handle 1 is picked. The asserts below expect the deleted record not to be the one
        ' whose id is first.
        screen.GridView1.FocusedRowHandle = 1
        Raise(screen.GridControl1.Controls(0), "OnClick", EventArgs.Empty)
        ' The delete right is the one on 发票管理; the rights on 发票引入-修改 do not give it.
        Exec("UPDATE UserRights SET CanDelete = 0 WHERE UserId = @p0 AND RightCode = N'发票管理'", AppSettings.UserId)
        ' Answering returns the messages shown. The only one expected is the refusal, and no row
        ' is removed.
        Assert.Equal({"您没有删除权限"}, Answering(DialogResult.Yes, Sub() screen.BtnFirst.PerformClick()))
        Assert.Equal(3, Query("SELECT id FROM 支出表").Rows.Count)
        ' Granting 发票管理 again restores its delete right, and the confirmed delete takes the three
        ' rows down to two.
        Grant("发票管理")
        Answering(DialogResult.Yes, Sub() screen.BtnFirst.PerformClick())
        Assert.Equal(2, Query("SELECT id FROM 支出表").Rows.Count)
        Assert.Equal(1, Query("SELECT id FROM 支出表 WHERE id = " & first).Rows.Count)
        IO.Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub RecordEntryForm5_OpensARecordsAttachmentAndExportsTheList()
        ' The attachment is a program here, so opening it runs it.
        Dim folder = NewFile("groupE-")
        IO.Directory.CreateDirectory(folder)
        Dim attachment = IO.Path.Combine(folder, "open.sh")
        ' The script creates a marker file named opened in the folder when it runs. The chmod call
        ' makes it executable, so "opening" the attachment visibly runs it.
        IO.File.WriteAllText(attachment, "#!/bin/sh" & vbLf & "touch """ & folder & "/opened""" & vbLf)
        Process.Start("chmod", "+x """ & attachment & """").WaitForExit()
        Dim first As Integer
        Dim screen = OpenInvoiceImport(first)
        ' The attachment name is set to the script's full path after the screen has opened.
        Exec("UPDATE 支出表 SET 发票附件名 = @p0 WHERE id = @p1", attachment, first)
        ' BtnLast is pressed after the update and before row 0 is picked; the double-click is then
        ' expected to open the script.
        screen.BtnLast.PerformClick()
        screen.GridView1.FocusedRowHandle = 0
        Raise(screen.GridControl1.Controls(0), "OnClick", EventArgs.Empty)
        Raise(screen.GridControl1.Controls(0), "OnDoubleClick", EventArgs.Empty)
        ' The launched script runs outside the test, so the marker is polled every 100 ms for up
        ' to ten seconds before the assert.
        Dim until = DateTime.Now.AddSeconds(10)
        While Not IO.File.Exists(IO.Path.Combine(folder, "opened")) AndAlso DateTime.Now < until
            Threading.Thread.Sleep(100)
        End While
        Assert.True(IO.File.Exists(IO.Path.Combine(folder, "opened")))

        Dim sheet = IO.Path.Combine(folder, "invoices.xlsx")
        ChoosingFile(sheet, Sub() screen.新建保单ToolStripMenuItem.PerformClick())
        ' The exported list must contain the attachment path written into the record above.
        Assert.Contains(attachment, SheetCells(sheet))
        screen.Close()
        IO.Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub RecordEntryForm5_RegistersASuppliersAgreementOnce()
        ' The employee id is set before the agreement is registered.
        AppSettings.EmployeeId = "1"
        Dim first As Integer
        Dim screen = OpenInvoiceImport(first)
        screen.LookUpEdit2.EditValue = CInt(Query("SELECT id FROM 供应商表").Rows(0)(0))
        ' F2 pressed on the supplier lookup registers an agreement. Answering clears the message
        ' that follows.
        Answering(DialogResult.OK, Sub() Raise(screen.LookUpEdit2, "OnKeyDown", New KeyEventArgs(Keys.F2)))
        ' The agreement row stores the supplier's name, not its numeric id, in 供应商id.
        Assert.Equal({"华东物流"}, Query("SELECT 供应商id FROM 第三方公司协议").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        ' The reloaded list still offers the supplier (no agreement of this uploader), so a second F2 reaches the duplicate check.
        screen.LookUpEdit2.EditValue = CInt(Query("SELECT id FROM 供应商表").Rows(0)(0))
        Assert.Equal("华东物流", screen.LookUpEdit2.Text)
        Answering(DialogResult.OK, Sub() Raise(screen.LookUpEdit2, "OnKeyDown", New KeyEventArgs(Keys.F2)))
        ' The second F2 on the same supplier must not add a row, so the table still holds exactly
        ' one agreement.
        Assert.Equal(1, Query("SELECT id FROM 第三方公司协议").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RecordEditorForm4_ListsTheCodesAndSavesAddedAndEditedRows()
        Exec("DELETE FROM utl_codeTable")
        Exec("INSERT INTO utl_codeTable (ikey, itenSP, ido_rate, ikhuyenmai, iorder, idrug) VALUES (N'K1', N'Paracetamol', N'5', 0, 1, 1)")
        ' K2 has idrug 0, so only K1 is listed when the screen opens.
        Exec("INSERT INTO utl_codeTable (ikey, itenSP, ido_rate, ikhuyenmai, iorder, idrug) VALUES (N'K2', N'Hidden', N'5', 0, 2, 0)")
        Dim screen = Open(New RecordEditorForm4)
        Assert.Equal(1, screen._recordsGrid.Rows.Count)
        ' The listed cell joins ikey and itenSP with a space: K1 and Paracetamol give "K1
        ' Paracetamol".
        Assert.Equal("K1 Paracetamol", screen._recordsGrid.Rows(0).Cells("icol_amopro_rQ").Value)

        ' A row added and saved is inserted; edited and saved again, it is updated.
        screen._addButton.PerformClick()
        ' The add appends the new row after the single loaded one, at index 1.
        Dim added = screen._recordsGrid.Rows(1)
        added.Cells("ikey").Value = "K3"
        added.Cells("itenSP").Value = "Aspirin"
        added.Cells("ido_rate").Value = "10"
        Answering(DialogResult.OK, Sub() screen._saveButton.PerformClick())
        Dim row = Query("SELECT itenSP, ido_rate, iorder, idrug FROM utl_codeTable WHERE ikey = 'K3'").Rows(0)
        Assert.Equal("Aspirin", row("itenSP"))
        ' Neither iorder nor idrug is filled in by the test, yet the inserted row must hold iorder
        ' 2 and idrug 1.
        Assert.Equal(2, CInt(row("iorder")))
        Assert.Equal(1, CInt(row("idrug")))
        added.Cells("itenSP").Value = "Aspirin 100"
        Answering(DialogResult.OK, Sub() screen._saveButton.PerformClick())
        ' A single result shows the second save updated K3 instead of inserting a second K3 row.
        Assert.Equal({"Aspirin 100"}, Query("SELECT itenSP FROM utl_codeTable WHERE ikey = 'K3'").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        Assert.Equal("Paracetamol", Query("SELECT itenSP FROM utl_codeTable WHERE ikey = 'K1'").Rows(0)(0))
        ' A loaded row edited in the grid is saved too.
        screen._recordsGrid.CurrentCell = screen._recordsGrid.Rows(0).Cells("itenSP")
        screen._recordsGrid.CurrentCell.Value = "Paracetamol 500"
        ' Setting Value in code does not leave an editor, so the end-edit event is raised by hand.
        ' Only then is the loaded row saved.
        Raise(screen._recordsGrid, "OnCellEndEdit", New DataGridViewCellEventArgs(screen._recordsGrid.CurrentCell.ColumnIndex, 0))
        Answering(DialogResult.OK, Sub() screen._saveButton.PerformClick())
        Assert.Equal("Paracetamol 500", Query("SELECT itenSP FROM utl_codeTable WHERE ikey = 'K1'").Rows(0)(0))
        ' Typing K3 in the search box narrows the grid to the one matching row.
        screen._searchBox.Text = "K3"
        Assert.Equal(1, screen._recordsGrid.Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RecordEditorForm5_AddsEditsAndDeletesTheCitiesOfTheClient()
        Exec("DELETE FROM CityMaster")
        ' This city belongs to UserId 9 while the active client is 4, so the grid starts empty but
        ' the row stays in the table.
        Exec("INSERT INTO CityMaster (Label1, [ఇంగ్లీష్ పేరు], [స్థితి], Description, [ఈ రోజు], UserId) VALUES (N'', N'Other client', 1, N'', 1, 9)")
        AppSettings.ActiveClient = "4"
        Grant("Permission")
        Dim screen = Open(New RecordEditorForm5)
        Assert.Equal(0, screen._gridView.RowCount)

        screen._newButton.PerformClick()
        screen._nameTextBox.Text = "Hyderabad"
        screen._descriptionTextBox.Text = "Capital"
        ' The code box fills the ఈ రోజు column, read back as 500.
        screen._codeTextBox.Text = "500"
        screen._saveButton.PerformClick()
        Assert.Equal(1, screen._gridView.RowCount)
        Assert.Equal("Hyderabad", screen._gridView.GetRowCellValue(0, "ఇంగ్లీష్ పేరు"))
        Assert.Equal(500, CInt(screen._gridView.GetRowCellValue(0, "ఈ రోజు")))

        ' Double-clicking the row opens it for editing; the save updates it.
        screen._gridView.FocusedRowHandle = 0
        Raise(screen._dataGrid.Controls(0), "OnDoubleClick", EventArgs.Empty)
        screen._nameTextBox.Text = "Secunderabad"
        screen._saveButton.PerformClick()
        Assert.Equal("Secunderabad", screen._gridView.GetRowCellValue(0, "ఇంగ్లీష్ పేరు"))
        ' Two rows in the table (the edited city and the other client's) show the save updated
        ' rather than inserted.
        Assert.Equal(2, Query("SELECT Id FROM CityMaster").Rows.Count)

        screen._gridView.FocusedRowHandle = 0
        Raise(screen._dataGrid.Controls(0), "OnClick", EventArgs.Empty)
        Answering(DialogResult.Yes, Sub() screen._deleteButton.PerformClick())
        Assert.Equal(0, screen._gridView.RowCount)
        ' After the confirmed delete, only the other client's city remains.
        Assert.Equal(1, Query("SELECT Id FROM CityMaster").Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RecordEditorForm5_RefusesAnAddWithoutTheRight()
        ' xUnit builds a new class instance for each test, and the constructor sets UserId back,
        ' so this rightless user does not leak.
        AppSettings.UserId = "nobody"
        Dim screen = Open(New RecordEditorForm5)
        Answering(DialogResult.OK, Sub() screen._newButton.PerformClick())
        Assert.False(screen._saveButton.Enabled)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RecordEditorForm7_SearchesTheCategorysFormsAndSavesTheirDescriptions()
        Exec("DELETE FROM master_forms")
        Exec("INSERT INTO master_forms (mcode, name, spec, category) VALUES (N'F01', N'Invoice', N'', N'3')")
        Exec("INSERT INTO master_forms (mcode, name, spec, category) VALUES (N'F02', N'Receipt', N'', N'3')")
        ' F03 shares the name Invoice but is in category 4, so it is neither listed nor changed.
        Exec("INSERT INTO master_forms (mcode, name, spec, category) VALUES (N'F03', N'Invoice', N'', N'4')")
        AppSettings.tvdoctype = "3"
        Dim screen = Open(New RecordEditorForm7)
        Assert.Equal(2, screen.datagrid.Rows.Count)
        ' Typing "Inv" leaves only F01 among category 3's two forms.
        screen.txtautoname.Text = "Inv"
        Assert.Equal(1, screen.datagrid.Rows.Count)

        screen.datagrid.Rows(0).Cells("spec").Value = "Sales invoice"
        Answering(DialogResult.OK, Sub() screen._saveButton.PerformClick())
        Assert.Equal("Sales invoice", Query("SELECT spec FROM master_forms WHERE mcode = 'F01'").Rows(0)(0))
        ' The save must leave F03's empty spec untouched.
        Assert.Equal("", Query("SELECT spec FROM master_forms WHERE mcode = 'F03'").Rows(0)(0))
        screen.Close()
    End Sub
End Class

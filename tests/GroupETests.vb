' The group E screens against the SQL Server stand-in (db/E_group.sql): each is opened as the program
' opens it, its input entered and its button pressed, and the result read back from the screen or
' the database.
<Collection("Database")>
Public Class GroupETests

    Private Shared Function Rows(sql As String) As DataRowCollection
        Dim ds As New DataSet
        Call New DataAccess3().FillDataSet(sql, ds)
        Return ds.Tables(0).Rows
    End Function

    ' Answers each message box or dialog the action shows with answer.
    Private Shared Sub Answering(answer As DialogResult, action As Action)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                       box.DialogResult = answer
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
        End Try
    End Sub

    ' Raises a control's own event as a user's action would (OnDoubleClick, OnKeyDown, ...).
    Private Shared Sub Raise(target As Control, handler As String, e As EventArgs)
        GetType(Control).GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    ' The plain grid inside a grid control.
    Private Shared Function Inner(grid As Control) As DataGridView
        Return grid.Controls.OfType(Of DataGridView)().Single()
    End Function

    ' Gives the signed-in user every right on code.
    Private Shared Sub Allow(code As String)
        AppSettings.UserId = "tester"
        Exec("DELETE FROM UserRights WHERE UserId = N'tester' AND RightCode = @p0", code)
        Exec("INSERT INTO UserRights (UserId, RightCode, CanOpen, CanAdd, CanEdit, CanDelete) VALUES (N'tester', @p0, 1, 1, 1, 1)", code)
    End Sub

    ' The main window's role combo on its first role, the unrestricted one, with the rows that the
    ' session keeps for it (AppSettings.bvzi: the database each role works in).
    Private Shared Sub FirstRole()
        Dim roles As New DataTable
        roles.Columns.Add("DBName")
        roles.Rows.Add("App")
        AppSettings.bvzi = New DataSet
        AppSettings.bvzi.Tables.Add(roles)
        My.Forms.SessionInfo.CurrentRole.Items.Clear()
        My.Forms.SessionInfo.CurrentRole.Items.Add("HO")
        My.Forms.SessionInfo.CurrentRole.SelectedIndex = 0
    End Sub

    <Fact>
    Public Sub RecordEditorForm_AddsEditsAndDeletesTheVehiclesOfTheBranch()
        For Each table In {"tbl_Zones", "tbl_Vehicles", "tbl_VehicleCosts", "tbl_VehicleAccounts", "tbl_VehicleCapacity", "tbl_Trips"}
            Exec("DELETE FROM " & table)
        Next
        Exec("INSERT INTO tbl_Zones (ZoneName) VALUES (N'Internal')")
        Exec("INSERT INTO tbl_Zones (ZoneName) VALUES (N'External')")
        Exec("INSERT INTO tbl_Vehicles (TRNo, [No], VehicleName, BranchNo) VALUES (1, N'TR00001', N'Old truck', 1)")
        Exec("INSERT INTO tbl_Vehicles (TRNo, [No], VehicleName, BranchNo, Shared) VALUES (7, N'TR00007', N'Pool van', 2, 1)")
        Exec("INSERT INTO tbl_Vehicles (TRNo, [No], VehicleName, BranchNo) VALUES (3, N'TR00003', N'Other branch', 2)")
        AppSettings.bvzq = "1"
        AppSettings.bwie = ""
        AppSettings.bwbg = ""
        Allow("suwadqfjer")
        FirstRole()
        Dim screen = Open(New RecordEditorForm)
        Assert.Equal(2, screen._dataGridView.RowCount)

        ' A new vehicle takes the branch's next TR number and, in the internal zone, a cost row, a
        ' fuel account and its capacity.
        screen._addButton.PerformClick()
        Assert.Equal("TR00002", screen._codeTextBox.Text)
        screen._nameTextBox.Text = "New lorry"
        screen._amountTextBox.Text = "12.5"
        screen._saveButton.PerformClick()
        Assert.Equal(3, screen._dataGridView.RowCount)
        Dim id = CInt(Rows("SELECT ID FROM tbl_Vehicles WHERE VehicleName = 'New lorry'")(0)(0))
        Assert.Equal(2, CInt(Rows("SELECT TRNo FROM tbl_Vehicles WHERE ID = " & id)(0)(0)))
        Assert.Equal("Fuel", Rows("SELECT AccountType FROM tbl_VehicleAccounts WHERE VehicleID = " & id)(0)(0))
        Assert.Equal(1, Rows("SELECT CostName FROM tbl_VehicleCosts WHERE VehicleID = " & id).Count)
        Assert.Equal(12.5, CDbl(Rows("SELECT Capacity FROM tbl_VehicleCapacity WHERE VehicleID = " & id)(0)(0)))

        ' The same TR number is refused.
        screen._addButton.PerformClick()
        screen._codeTextBox.Text = "TR00001"
        screen._nameTextBox.Text = "Copy"
        Answering(DialogResult.OK, Sub() screen._saveButton.PerformClick())
        Assert.Equal(0, Rows("SELECT ID FROM tbl_Vehicles WHERE VehicleName = 'Copy'").Count)
        screen._clearButton.PerformClick()

        ' Double-clicking the newest row opens it for editing with its capacity; the save updates it.
        screen._dataGridView.FocusedRowHandle = 0
        Raise(Inner(screen._dataGrid), "OnDoubleClick", EventArgs.Empty)
        Assert.Equal("12.5", screen._amountTextBox.Text)
        screen._nameTextBox.Text = "Renamed lorry"
        screen._amountTextBox.Text = "20"
        screen._saveButton.PerformClick()
        Assert.Equal("Renamed lorry", Rows("SELECT VehicleName FROM tbl_Vehicles WHERE ID = " & id)(0)(0))
        Assert.Equal(20.0, CDbl(Rows("SELECT Capacity FROM tbl_VehicleCapacity WHERE VehicleID = " & id)(0)(0)))
        Assert.Equal(1, Rows("SELECT ID FROM tbl_VehicleAccounts WHERE VehicleID = " & id).Count)

        ' A vehicle that a trip names is kept; once the trip is gone it is deleted with its accounts.
        Exec("INSERT INTO tbl_Trips (VehicleID) VALUES (" & id & ")")
        screen._dataGridView.FocusedRowHandle = 0
        Raise(Inner(screen._dataGrid), "OnClick", EventArgs.Empty)
        Answering(DialogResult.Yes, Sub() screen._deleteButton.PerformClick())
        Assert.Equal(1, Rows("SELECT ID FROM tbl_Vehicles WHERE ID = " & id).Count)
        Exec("DELETE FROM tbl_Trips")
        Answering(DialogResult.Yes, Sub() screen._deleteButton.PerformClick())
        Assert.Equal(0, Rows("SELECT ID FROM tbl_Vehicles WHERE ID = " & id).Count)
        Assert.Equal(0, Rows("SELECT ID FROM tbl_VehicleAccounts WHERE VehicleID = " & id).Count)
        Assert.Equal(2, screen._dataGridView.RowCount)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RecordEntryForm_ListsTheSubDistrictsFoundAndOnlyTheBranchsForAPeopleFilterUser()
        Exec("DELETE FROM MasterKecamatan")
        Exec("INSERT INTO MasterKecamatan ([Kd Kec], [Nm Kec], Kd_Kasi, Nama_Stat, Kecamatan, [Total Penduduk]) VALUES (N'K01', N'Sumbersari', N'B1', N'Paroki A', N'Sumbersari', 1200)")
        Exec("INSERT INTO MasterKecamatan ([Kd Kec], [Nm Kec], Kd_Kasi, Nama_Stat, Kecamatan, [Total Penduduk]) VALUES (N'K02', N'Sumberjaya', N'B2', N'Paroki B', N'Sumberjaya', 900)")
        Exec("INSERT INTO MasterKecamatan ([Kd Kec], [Nm Kec], Kd_Kasi, Nama_Stat, Kecamatan, [Total Penduduk]) VALUES (N'K03', N'Kaliwates', N'B1', N'Paroki C', N'Kaliwates', 700)")
        AppSettings.UserLevel = ""
        ' Its open stops at the placeholder names its combos run in place of SQL, so the list is run
        ' as its refresh button and search box run it.
        Dim screen As New RecordEntryForm
        screen._referenceBox.Text = "Sumber"
        Assert.Equal(2, screen._dataGridView.RowCount)
        Assert.Equal("K01", screen._dataGridView.GetRowCellValue(0, "Kd Kec"))

        AppSettings.UserLevel = "People Filter"
        AppSettings.BranchId = "B2"
        screen.LoadGridData("")
        Assert.Equal(1, screen._dataGridView.RowCount)
        Assert.Equal("Sumberjaya", screen._dataGridView.GetRowCellValue(0, "Kecamatan"))
        screen.Dispose()
        AppSettings.UserLevel = ""
    End Sub

    <Fact>
    Public Sub RecordEntryForm5_ImportsAnInvoiceFileOntoTheCallersRecordAndDeletesARecord()
        For Each table In {"支出表", "供应商表", "第三方公司协议"}
            Exec("DELETE FROM " & table)
        Next
        Exec("INSERT INTO 供应商表 (供应商名, 供应商简称) VALUES (N'华东物流', N'华东')")
        For Each dept In {5, 5, 9}
            Exec("INSERT INTO 支出表 (部门id, 发票号, 发票附件名, 发票日期, 收到日期, 发票格式) VALUES (@p0, N'', N'', @p1, @p1, N'')", dept, #3/1/2024#)
        Next
        Dim first = CInt(Rows("SELECT MIN(id) FROM 支出表")(0)(0))
        AppSettings.FuncName = "付款登记"
        MyServices2.Forms.AltLabelSet.IdLabel.Text = CStr(first)
        Exec("UPDATE 支出表 SET 部门id = @p0 WHERE 部门id = 5", first)
        Allow("发票管理")
        Allow("发票引入-修改")
        FirstRole()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "groupE-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "发票引入"))
        Dim scan = IO.Path.Combine(folder, "scan.jpg")
        IO.File.WriteAllBytes(scan, {1, 2, 3})
        AppSettings.FileFolder = folder

        Dim screen = Open(New RecordEntryForm5)
        Assert.Equal(2, screen.GridView1.RowCount)

        ' Add opens the file picker; the file chosen is sent with the record and copied beside the others.
        Answering(DialogResult.Cancel, Sub() screen._addButton.PerformClick())
        screen.TextEdit7.Text = scan
        screen.TextEdit8.Text = "scan.jpg"
        Answering(DialogResult.OK, Sub() screen.BtnSearch.PerformClick())
        Dim row = Rows("SELECT 发票附件名, 发票附件 FROM 支出表 WHERE id = " & first)(0)
        Assert.EndsWith("_scan.jpg", CStr(row(0)))
        Assert.Single(IO.Directory.GetFiles(IO.Path.Combine(folder, "发票引入"), "*_scan.jpg"))
        Assert.Equal(New Byte() {1, 2, 3}, CType(row(1), Byte()))
        Assert.False(screen.Visible)

        ' A record picked in the list is deleted by its id.
        AppSettings.FuncName = "付款登记"
        screen = Open(New RecordEntryForm5)
        screen.GridView1.FocusedRowHandle = 1
        Raise(Inner(screen.GridControl1), "OnClick", EventArgs.Empty)
        Answering(DialogResult.Yes, Sub() screen.BtnFirst.PerformClick())
        Assert.Equal(2, Rows("SELECT id FROM 支出表").Count)
        Assert.Equal(1, Rows("SELECT id FROM 支出表 WHERE id = " & first).Count)
        IO.Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub RecordEditorForm4_ListsTheCodesAndSavesAddedAndEditedRows()
        Exec("DELETE FROM utl_codeTable")
        Exec("INSERT INTO utl_codeTable (ikey, itenSP, ido_rate, ikhuyenmai, iorder, idrug) VALUES (N'K1', N'Paracetamol', N'5', 0, 1, 1)")
        Exec("INSERT INTO utl_codeTable (ikey, itenSP, ido_rate, ikhuyenmai, iorder, idrug) VALUES (N'K2', N'Hidden', N'5', 0, 2, 0)")
        Dim screen = Open(New RecordEditorForm4)
        Assert.Equal(1, screen._recordsGrid.Rows.Count)
        Assert.Equal("K1 Paracetamol", screen._recordsGrid.Rows(0).Cells("icol_amopro_rQ").Value)

        ' A row added and saved is inserted; the loaded row, once edited, is updated.
        screen._addButton.PerformClick()
        Dim added = screen._recordsGrid.Rows(1)
        added.Cells("ikey").Value = "K3"
        added.Cells("itenSP").Value = "Aspirin"
        added.Cells("ido_rate").Value = "10"
        screen._recordsGrid.Rows(0).Cells("itenSP").Value = "Paracetamol 500"
        screen._recordsGrid.Rows(0).Cells("iindex_rQ").Value = "update"
        Answering(DialogResult.OK, Sub() screen._saveButton.PerformClick())

        Assert.Equal("Paracetamol 500", Rows("SELECT itenSP FROM utl_codeTable WHERE ikey = 'K1'")(0)(0))
        Dim row = Rows("SELECT itenSP, ido_rate, iorder, idrug FROM utl_codeTable WHERE ikey = 'K3'")(0)
        Assert.Equal("Aspirin", row("itenSP"))
        Assert.Equal(2, CInt(row("iorder")))
        Assert.Equal(1, CInt(row("idrug")))
        screen._searchBox.Text = "K3"
        Assert.Equal(1, screen._recordsGrid.Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RecordEditorForm5_AddsEditsAndDeletesTheCitiesOfTheClient()
        Exec("DELETE FROM CityMaster")
        Exec("INSERT INTO CityMaster (Label1, [ఇంగ్లీష్ పేరు], [స్థితి], Description, [ఈ రోజు], UserId) VALUES (N'', N'Other client', 1, N'', 1, 9)")
        AppSettings.ActiveClient = "4"
        Allow("Permission")
        Dim screen = Open(New RecordEditorForm5)
        Assert.Equal(0, screen._gridView.RowCount)

        screen._newButton.PerformClick()
        screen._nameTextBox.Text = "Hyderabad"
        screen._descriptionTextBox.Text = "Capital"
        screen._codeTextBox.Text = "500"
        screen._saveButton.PerformClick()
        Assert.Equal(1, screen._gridView.RowCount)
        Assert.Equal("Hyderabad", screen._gridView.GetRowCellValue(0, "ఇంగ్లీష్ పేరు"))
        Assert.Equal(500, CInt(screen._gridView.GetRowCellValue(0, "ఈ రోజు")))

        ' Double-clicking the row opens it for editing; the save updates it.
        screen._gridView.FocusedRowHandle = 0
        Raise(Inner(screen._dataGrid), "OnDoubleClick", EventArgs.Empty)
        screen._nameTextBox.Text = "Secunderabad"
        screen._saveButton.PerformClick()
        Assert.Equal("Secunderabad", screen._gridView.GetRowCellValue(0, "ఇంగ్లీష్ పేరు"))
        Assert.Equal(2, Rows("SELECT Id FROM CityMaster").Count)

        screen._gridView.FocusedRowHandle = 0
        Raise(Inner(screen._dataGrid), "OnClick", EventArgs.Empty)
        Answering(DialogResult.Yes, Sub() screen._deleteButton.PerformClick())
        Assert.Equal(0, screen._gridView.RowCount)
        Assert.Equal(1, Rows("SELECT Id FROM CityMaster").Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RecordEditorForm5_RefusesAnAddWithoutTheRight()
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
        Exec("INSERT INTO master_forms (mcode, name, spec, category) VALUES (N'F03', N'Invoice', N'', N'4')")
        AppSettings.tvdoctype = "3"
        Dim screen = Open(New RecordEditorForm7)
        Assert.Equal(2, screen.datagrid.Rows.Count)
        screen.txtautoname.Text = "Inv"
        Assert.Equal(1, screen.datagrid.Rows.Count)

        screen.datagrid.Rows(0).Cells("spec").Value = "Sales invoice"
        Answering(DialogResult.OK, Sub() screen._saveButton.PerformClick())
        Assert.Equal("Sales invoice", Rows("SELECT spec FROM master_forms WHERE mcode = 'F01'")(0)(0))
        Assert.Equal("", Rows("SELECT spec FROM master_forms WHERE mcode = 'F03'")(0)(0))
        screen.Close()
    End Sub
End Class

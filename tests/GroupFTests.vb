' Screens against the SQL Server stand-in (db/F_group.sql): each is opened as the program
' opens it, its input entered and its button pressed, and the result read back from the screen or
' the database.
<Collection("Database")>
Public Class GroupFTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each Fact, so this runs before every test; the
    ''' rights update in the branch test filters UserRights by this same id, 1.
    ''' </summary>
    Public Sub New()
        AppSettings.UserId = "1"
    End Sub

    <Fact>
    Public Sub RecordsForm2_SavesNewAndChangedLevelsAndReadsThemBack()
        ' The table is emptied first so the counts below do not depend on earlier tests. The
        ' Collection attribute puts this class in xUnit's "Database" collection, and tests in one
        ' collection do not run in parallel with each other.
        Exec("DELETE FROM tblPosLevel")
        ' Only the local name and the limits matter to the asserts: its LimitTo of 20 becomes 25
        ' below, and BETA sorts after the new level's name.
        Exec("INSERT INTO tblPosLevel (PosLevelName, PosLevelNameLocal, LimitFrom, LimitTo) VALUES (N'B', N'BETA', 10, 20)")
        Dim screen = Open(New RecordsForm2)
        Dim grid = screen.dgvPositionLevels
        ' Rows.Count includes the grid's blank new-row line, as the next test's use of NewRowIndex
        ' shows. One stored level gives 2 rows here while the status label counts only the stored
        ' one, and two levels give 3 after the save.
        Assert.Equal(2, grid.Rows.Count)
        Assert.Equal("RecordCount:1", screen.StatusLabel.Text)

        ' Row 0 is the seeded level, the only stored one; the line added next sits after it,
        ' before the blank new-row line.
        grid.Rows(0).Cells("LimitTo").Value = "25"
        Dim added = grid.Rows.Add()
        ' A name typed into the grid is kept in capitals.
        grid.CurrentCell = grid.Rows(added).Cells("PosLevelNameLocal")
        ' The name goes through the editing control and EndEdit rather than a Value assignment, so
        ' the grid's editing path is what the capitals rule is checked on. The apostrophe must
        ' also reach the database unchanged.
        grid.BeginEdit(True)
        grid.EditingControl.Text = "Alpha's"
        grid.EndEdit()
        grid.Rows(added).Cells("LimitFrom").Value = "1"
        grid.Rows(added).Cells("LimitTo").Value = "9"
        ' Pressing btnDelete with the question answered OK is what must write both the changed and
        ' the added row, as the query below checks.
        Answering(DialogResult.OK, Sub() screen.btnDelete.PerformClick())

        ' Ordering by the local name puts ALPHA'S before BETA. Row 0 is therefore the added level
        ' with LimitTo 9, and row 1 is the seeded one, its limit changed from 20 to 25.
        Dim saved = Query("SELECT PosLevelNameLocal, LimitFrom, LimitTo FROM tblPosLevel ORDER BY PosLevelNameLocal")
        Assert.Equal({"ALPHA'S", "BETA"}, saved.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        Assert.Equal(9D, CDec(saved.Rows(0)("LimitTo")))
        Assert.Equal(25D, CDec(saved.Rows(1)("LimitTo")))
        ' The grid is read back from the database, in name order, with the new level's key.
        Assert.Equal(3, grid.Rows.Count)
        Assert.Equal("ALPHA'S", grid.Rows(0).Cells("PosLevelNameLocal").Value)
        ' A nonzero PosLevelID shows the grid was reloaded with the key the database gave the new
        ' row, not left with the typed values.
        Assert.NotEqual(0, CInt(grid.Rows(0).Cells("PosLevelID").Value))
        screen.Close()
    End Sub

    <Fact>
    Public Sub RecordsForm2_DeletesTheLevelPickedWithTheDeleteKey()
        ' Two stored levels, A and B; the current cell is then put on row 1, B, before the Delete
        ' key.
        Exec("DELETE FROM tblPosLevel")
        Exec("INSERT INTO tblPosLevel (PosLevelNameLocal, LimitFrom, LimitTo) VALUES (N'A', 1, 2)")
        Exec("INSERT INTO tblPosLevel (PosLevelNameLocal, LimitFrom, LimitTo) VALUES (N'B', 3, 4)")
        Dim screen = Open(New RecordsForm2)
        Dim grid = screen.dgvPositionLevels
        grid.CurrentCell = grid.Rows(1).Cells("PosLevelNameLocal")
        ' The same key press is reused for the stored level, the unsaved line and the blank
        ' new-row line, each answered Yes.
        Dim pressDelete = Sub() Raise(grid, "OnKeyDown", New KeyEventArgs(Keys.Delete))
        Answering(DialogResult.Yes, pressDelete)
        ' Only A is left in the table, and B is gone from the grid too.
        Assert.Equal({"A"}, Query("SELECT PosLevelNameLocal FROM tblPosLevel").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        Assert.False(grid.Rows.Cast(Of DataGridViewRow)().Any(Function(r) CStr(r.Cells("PosLevelNameLocal").Value) = "B"))

        ' A level not saved yet leaves only the grid.
        Dim added = grid.Rows.Add()
        ' C is set through Value and never saved, so the table keeps its single row while the grid
        ' loses C.
        grid.Rows(added).Cells("PosLevelNameLocal").Value = "C"
        grid.CurrentCell = grid.Rows(added).Cells("PosLevelNameLocal")
        Answering(DialogResult.Yes, pressDelete)
        Assert.Equal(1, Query("SELECT PosLevelID FROM tblPosLevel").Rows.Count)
        Assert.False(grid.Rows.Cast(Of DataGridViewRow)().Any(Function(r) CStr(r.Cells("PosLevelNameLocal").Value) = "C"))
        ' The blank line for a new level holds nothing to delete.
        grid.CurrentCell = grid.Rows(grid.NewRowIndex).Cells("PosLevelNameLocal")
        Answering(DialogResult.Yes, pressDelete)
        Assert.Equal(2, grid.Rows.Count)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RecordGridForm_SavesTheChangedRowsAndDeletesTheInactiveOnes()
        ' Two active headers: Cash with order 1 and code CS, and Bank with order 2 and code BK.
        ' Row 0 of the view is Cash, as the saved code CS beside the new name shows.
        Exec("DELETE FROM tbl_Account_Project_Sub_Header")
        Exec("INSERT INTO tbl_Account_Project_Sub_Header (Account_Project_Sub_Name, Account_Project_Sub_NameCode, OrderBy, IsActive) VALUES (N'Cash', N'CS', 1, 1)")
        Exec("INSERT INTO tbl_Account_Project_Sub_Header (Account_Project_Sub_Name, Account_Project_Sub_NameCode, OrderBy, IsActive) VALUES (N'Bank', N'BK', 2, 1)")
        ' The seeded table's name holds this master name; with it set, the view is expected to
        ' show that table's two rows.
        AppSettings.MasterTable = "Account_Project"
        Dim screen = Open(New RecordGridForm)
        Assert.Equal(2, screen._gridView.DataRowCount)

        screen._gridView.SetRowCellValue(0, "Name", "Petty Cash")
        ' Bank is marked inactive, and after the save the table holds one row, so an inactive row
        ' is removed rather than kept with IsActive 0.
        screen._gridView.SetRowCellValue(1, "IsActive", 0)
        Answering(DialogResult.Yes, Sub() screen._saveButton.PerformClick())

        Dim saved = Query("SELECT Account_Project_Sub_Name, Account_Project_Sub_NameCode FROM tbl_Account_Project_Sub_Header")
        Assert.Equal(1, saved.Rows.Count)
        Assert.Equal("Petty Cash", saved.Rows(0)(0))
        ' Code CS is unchanged, so the rename updated Cash's row in place instead of adding a row.
        Assert.Equal("CS", saved.Rows(0)(1))
        ' The save closes the screen and forgets the master it was opened for.
        Assert.True(screen.IsDisposed)
        Assert.Equal("", AppSettings.MasterTable)
    End Sub

    <Fact>
    Public Sub RecordsForm3_AddsARecordForTheDefaultBranchAndDeletesAVehiclesRecord()
        ' Every table the screen reads is emptied, so the row counts and the single KeyID asserted
        ' below are exact.
        For Each table In {"Records", "RecordTypes", "RecordStatuses", "Objects", "Balances", "Branches", "Vehicles"}
            Exec("DELETE FROM " & table)
        Next
        ' SelectedIndex 1 below picks the second of these two types.
        Exec("INSERT INTO RecordTypes (ID, Name) VALUES (1, N'CA018 - CCC')")
        Exec("INSERT INTO RecordTypes (ID, Name) VALUES (2, N'Nội bộ')")
        Exec("INSERT INTO RecordStatuses (ID, Name) VALUES (1, N'Mở')")
        ' Branch 5 is the default one and points at balance 3. Object 5 has the same code and
        ' name, and balance 3 carries document number BL-003. That is why the key label shows 5
        ' and the number box BL-003 once the type box is left.
        Exec("INSERT INTO Branches (ID, Code, FullName, IsDefault, BalanceID) VALUES (5, N'CN1', N'Chi nhánh 1', 1, 3)")
        Exec("INSERT INTO Objects (ID, Code, FullName, BalanceID) VALUES (5, N'CN1', N'Chi nhánh 1', 3)")
        Exec("INSERT INTO Balances (ID, DocNumber, Balance) VALUES (3, N'BL-003', 1000)")
        ' A vehicle's record of before.
        Exec("INSERT INTO Vehicles (ID, InUse) VALUES (7, 1)")
        Exec("INSERT INTO Objects (ID, Code, FullName) VALUES (7, N'51C-123', N'Xe tải')")
        ' Dated 3/1/2024, inside the year set below, so it is listed. It comes before the new
        ' record of 3/5, which is why the vehicle's record is row 0 and the new one row 1.
        Exec("INSERT INTO Records (RecordDate, RecordType, KeyID, RefID, MiddleID, BottomID, BalanceID, Amount, Status, Description) VALUES (@p0, N'VINAXE-LONG BINH', 7, 0, 0, 0, 0, 90, N'', N'')", #3/1/2024#)
        Grant("RECORDS")
        ' The period covers all of 2024, so both the 3/1 and the 3/5 record fall within it.
        AppSettings.FromDate = #1/1/2024#
        AppSettings.ToDate = #12/31/2024#
        Dim screen = Open(New RecordsForm3)
        screen._addButton.PerformClick()
        screen._datePicker.Value = #3/5/2024#
        ' Focus is put on the type box before its index changes and then moved to the amount box,
        ' so the box is entered and left as a user would. Application.DoEvents handles the window
        ' messages queued by the focus change before the labels are read.
        screen._typeCombo.Focus()
        screen._typeCombo.SelectedIndex = 1
        ' Leaving the type box fills in the default branch, its balance and document number.
        screen._amountTextBox.Focus()
        Application.DoEvents()
        Assert.Equal("5", screen._keyLabel.Text)
        Assert.Equal("BL-003", screen._numberTextBox.Text)
        ' Typed as text, 250 is read back as 250.0 from the Amount of the record keyed 5.
        screen._amountTextBox.Text = "250"
        screen._descriptionTextBox.Text = "Tạm ứng"
        screen._saveButton.PerformClick()

        ' (The stand-in keeps varchar text in Latin-1, as SQL Server's default collation does, so the
        ' type's name is not read back here.)
        Dim saved = Query("SELECT KeyID, BalanceID, Amount FROM Records WHERE KeyID = 5")
        Assert.Equal(1, saved.Rows.Count)
        Assert.Equal(3, CInt(saved.Rows(0)("BalanceID")))
        Assert.Equal(250.0, CDbl(saved.Rows(0)("Amount")))
        ' Branch 5 was seeded without InUse; saving a record keyed to it must set it.
        Assert.True(CBool(Query("SELECT InUse FROM Branches WHERE ID = 5").Rows(0)(0)))
        Assert.Equal(2, screen._recordsView.RowCount)
        Assert.Equal("Chi nhánh 1", screen._recordsView.GetRowCellValue(1, "FullName"))

        ' The vehicle's record, picked in the list and deleted, frees the vehicle again.
        screen._recordsView.FocusedRowHandle = 0
        ' The click goes to the grid control's first child control; the asserts need it to enable
        ' the Delete button.
        Raise(screen._recordsGrid.Controls(0), "OnClick", EventArgs.Empty)
        Assert.True(screen._deleteButton.Enabled)
        Answering(DialogResult.Yes, Sub() screen._deleteButton.PerformClick())
        ' Only the record keyed 5 remains, and vehicle 7's InUse goes from 1 back to 0.
        Assert.Equal({5}, Query("SELECT KeyID FROM Records").Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToArray())
        Assert.False(CBool(Query("SELECT InUse FROM Vehicles WHERE ID = 7").Rows(0)(0)))
        Assert.Equal(1, screen._recordsView.RowCount)
        screen.Close()
    End Sub

    ' A vehicle's record of March 2024 in the list of the year, with the rights on records.
    Private Shared Function OpenVehicleRecords() As RecordsForm3
        For Each table In {"Records", "RecordTypes", "RecordStatuses", "Objects", "Balances", "Branches", "Vehicles"}
            Exec("DELETE FROM " & table)
        Next
        Exec("INSERT INTO RecordTypes (ID, Name) VALUES (1, N'CA018 - CCC')")
        ' The second type's name equals the text stored as RecordType on object 7 and on its
        ' record, so the two match.
        Exec("INSERT INTO RecordTypes (ID, Name) VALUES (2, N'VINAXE-LONG BINH')")
        Exec("INSERT INTO RecordStatuses (ID, Name) VALUES (1, N'Open')")
        Exec("INSERT INTO Vehicles (ID, InUse) VALUES (7, 1)")
        Exec("INSERT INTO Objects (ID, Code, FullName, RecordType, BalanceID, Status) VALUES (7, N'51C-123', N'Truck', N'VINAXE-LONG BINH', 0, N'Open')")
        ' MiddleID 4 and BottomID 6 are nonzero so the edit test can check they come back
        ' unchanged after the save.
        Exec("INSERT INTO Records (RecordDate, RecordType, KeyID, RefID, MiddleID, BottomID, BalanceID, Amount, Status, Description) VALUES (@p0, N'VINAXE-LONG BINH', 7, 0, 4, 6, 0, 90, N'Open', N'')", #3/1/2024#)
        Grant("RECORDS")
        AppSettings.FromDate = #1/1/2024#
        AppSettings.ToDate = #12/31/2024#
        ' The screen is returned open; each caller closes it.
        Return Open(New RecordsForm3)
    End Function

    <Fact>
    Public Sub RecordsForm3_EditsAPickedRecordAndStartsANewOneForItsObjectsType()
        Dim screen = OpenVehicleRecords()
        screen._recordsView.FocusedRowHandle = 0
        ' The double-click on the grid's first child control loads row 0 into the editors, shown
        ' by its amount 90 in the amount box.
        Raise(screen._recordsGrid.Controls(0), "OnDoubleClick", EventArgs.Empty)
        Assert.Equal("90", screen._amountTextBox.Text)
        screen._amountTextBox.Text = "120"
        screen._saveButton.PerformClick()
        Dim saved = Query("SELECT KeyID, Amount, RecordType, MiddleID, BottomID FROM Records")
        ' Still one row keyed 7, now with 120: the save updated the loaded record instead of
        ' inserting a new one.
        Assert.Equal(1, saved.Rows.Count)
        Assert.Equal(120.0, CDbl(saved.Rows(0)("Amount")))
        Assert.Equal(7, CInt(saved.Rows(0)("KeyID")))
        ' The picked record's middle and bottom ids are saved back as they were loaded.
        Assert.Equal(4, CInt(saved.Rows(0)("MiddleID")))
        Assert.Equal(6, CInt(saved.Rows(0)("BottomID")))
        ' The list is refreshed with the new amount too.
        Assert.Equal(120.0, CDbl(screen._recordsView.GetRowCellValue(0, "Amount")))

        ' The menu's action starts a new record when the picked record's object is of the type it expects.
        screen._recordsView.FocusedRowHandle = 0
        Raise(screen._recordsGrid.Controls(0), "OnClick", EventArgs.Empty)
        ' Answered Yes, the asserts expect editing to be open, with the Save button enabled and
        ' the type box on its first entry.
        Answering(DialogResult.Yes, Sub() screen._refreshMenuItem.PerformClick())
        Assert.True(screen._saveButton.Enabled)
        Assert.Equal(0, screen._typeCombo.SelectedIndex)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RecordsForm3_ExportsTheRecordsShown()
        ' NewFile's name gets an .xlsx extension here; the file is removed once its cells are
        ' read.
        Dim file = NewFile("records") & ".xlsx"
        Dim screen = OpenVehicleRecords()
        ChoosingFile(file, Sub() screen._exportButton.PerformClick())
        ' The plate code 51C-123 is stored on object 7, not on the record, so the export carries
        ' the joined object's columns.
        Assert.Contains("51C-123", SheetCells(file))
        IO.File.Delete(file)
        screen.Close()
    End Sub

    ' The receipts of two regions, one of them listed, with the rights of the screen.
    Private Shared Function OpenAssetPurchases() As AssetPurchaseForm
        Exec("DELETE FROM SC_Wilayah")
        Exec("DELETE FROM SC_TransPembelian")
        ' Region 1 uses location L01 and region 2 uses L02; the add test reads L02 after picking
        ' index 1.
        Exec("INSERT INTO SC_Wilayah (Id, NamaWilayah, IdLokasi) VALUES (1, N'Jambi', N'L01')")
        Exec("INSERT INTO SC_Wilayah (Id, NamaWilayah, IdLokasi) VALUES (2, N'Medan', N'L02')")
        ' Receipt 10 keeps the region's name in IdWilayah and its amount as text in Tarif.
        Exec("INSERT INTO SC_TransPembelian (NoInventarisasiAset, IdWilayah, IdLokasi, TanggalPenerimaan, NoBukti, NamaPerusahaan, Tarif, PPH) VALUES (10, N'Jambi', N'', @p0, N'BK-1', N'PT Lama', N'900', N'')", #2/1/2024#)
        Grant("ADD")
        Grant("UPDATE")
        Return Open(New AssetPurchaseForm)
    End Function

    <Fact>
    Public Sub AssetPurchaseForm_EditsAReceiptAndAddsItsPaymentDateRowWhenAsked()
        Dim screen = OpenAssetPurchases()
        screen.ViewResults.FocusedRowHandle = 0
        Raise(screen.GridResults.Controls(0), "OnClick", EventArgs.Empty)
        screen.ButtonEdit.PerformClick()
        screen.TextDescription.Text = "PT Baru"
        ' The location is empty, so the save asks whether to add a row with a payment date.
        Answering(DialogResult.No, Sub() screen.ButtonSave.PerformClick())
        ' Exactly one row holds the new name: the edit changed receipt 10 in place, and the No
        ' answer added nothing.
        Assert.Equal({"PT Baru"}, Query("SELECT NamaPerusahaan FROM SC_TransPembelian").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        Assert.Equal("PT Baru", screen.ViewResults.GetRowCellValue(0, "NamaPerusahaan"))

        screen.ViewResults.FocusedRowHandle = 0
        Raise(screen.GridResults.Controls(0), "OnClick", EventArgs.Empty)
        screen.ButtonEdit.PerformClick()
        ' One save may open several modal dialogs in turn. A WinForms Timer still ticks inside a
        ' modal dialog's message loop, so every 100 ms this answers any open message box Yes. For
        ' any other modal form, it fills the first text box with 2024-03-05 and clicks the accept
        ' button.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                       If dialog.GetType().Name = "MessageBoxForm" Then
                                           dialog.DialogResult = DialogResult.Yes
                                       Else
                                           dialog.Controls.OfType(Of TextBox)().First().Text = "2024-03-05"
                                           dialog.AcceptButton.PerformClick()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        ' PerformClick returns only when the dialogs it opened are closed; the timer is stopped
        ' afterwards so it does not touch later forms.
        screen.ButtonSave.PerformClick()
        timer.Stop()
        ' The added row copies asset number 10, takes the typed date and holds U00 as IdLokasi.
        ' With the edited receipt, the list then shows 2 rows.
        Dim rows = Query("SELECT NoInventarisasiAset, IdLokasi FROM SC_TransPembelian WHERE TanggalPenerimaan = '2024-03-05'")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal(10, CInt(rows.Rows(0)(0)))
        Assert.Equal("U00", rows.Rows(0)(1))
        Assert.Equal(2, screen.ViewResults.RowCount)
        screen.Close()
    End Sub

    <Fact>
    Public Sub AssetPurchaseForm_ExportsTheReceiptsShown()
        Dim file = NewFile("receipts") & ".xlsx"
        Dim screen = OpenAssetPurchases()
        ChoosingFile(file, Sub() screen.ButtonExport.PerformClick())
        ' The seeded company name of receipt 10 must appear among the workbook's cells.
        Assert.Contains("PT Lama", SheetCells(file))
        IO.File.Delete(file)
        screen.Close()
    End Sub

    <Fact>
    Public Sub AssetPurchaseForm_AddsAReceiptAndEndsThePaymentOfAnother()
        Dim screen = OpenAssetPurchases()
        Assert.Equal(1, screen.ViewResults.RowCount)

        screen.ButtonAdd.PerformClick()
        ' 11 becomes the new receipt's NoInventarisasiAset, the key the query below filters on.
        screen.LookupRecord.EditValue = 11
        screen.ComboCategory.Focus()
        ' Index 1 is the second region, whose location L02 the action label shows once the box is
        ' left and DoEvents has run the queued focus messages.
        screen.ComboCategory.SelectedIndex = 1
        ' Leaving the region box reads its location code.
        screen.TextDescription.Focus()
        Application.DoEvents()
        Assert.Equal("L02", screen.LabelAction.Text)
        screen.PickerEntryDate.Value = #3/4/2024#
        screen.TextDescription.Text = "PT Maju"
        screen.TextAmount.Text = "1500"
        screen.TextReference.Text = "BK-7"
        screen.ButtonSave.PerformClick()

        Dim saved = Query("SELECT IdWilayah, NoBukti, Tarif, NamaPerusahaan, TanggalPembayaran FROM SC_TransPembelian WHERE NoInventarisasiAset = 11")
        Assert.Equal(1, saved.Rows.Count)
        ' As in the seed, the region is stored by its name, here the second region's, and the
        ' amount as the text 1500.
        Assert.Equal("Medan", saved.Rows(0)("IdWilayah"))
        Assert.Equal("BK-7", saved.Rows(0)("NoBukti"))
        Assert.Equal("1500", saved.Rows(0)("Tarif"))
        ' A new receipt has no payment date yet.
        Assert.True(IsDBNull(saved.Rows(0)("TanggalPembayaran")))
        Assert.Equal(2, screen.ViewResults.RowCount)

        ' The older receipt, picked and marked paid, leaves the list.
        screen.ViewResults.FocusedRowHandle = 0
        Raise(screen.GridResults.Controls(0), "OnClick", EventArgs.Empty)
        Answering(DialogResult.Yes, Sub() screen.ButtonDelete.PerformClick())
        ' Receipt 10 stays in the table with Selesai set; only the list drops it, leaving the new
        ' receipt BK-7 as row 0.
        Assert.True(CBool(Query("SELECT Selesai FROM SC_TransPembelian WHERE NoInventarisasiAset = 10").Rows(0)(0)))
        Assert.Equal(1, screen.ViewResults.RowCount)
        Assert.Equal("BK-7", screen.ViewResults.GetRowCellValue(0, "NoBukti"))
        screen.Close()
    End Sub

    ' Two branches of company 1 and one of company 2.
    Private Shared Sub SeedBranches()
        ' Loadings in AT_Muat are cleared too, so only the refusal test's loading can point at a
        ' branch.
        For Each table In {"au_CB", "at_CB", "AT_Muat"}
            Exec("DELETE FROM " & table)
        Next
        ' Each array gives Urut, Kode, Nama and CB in parameter order. Jambi and Bungo have CB 1,
        ' and Padang has CB 2 while reusing code KC00001.
        For Each branch In {({"1", "KC00001", "Jambi", "1"}), ({"2", "KC00002", "Bungo", "1"}), ({"1", "KC00001", "Padang", "2"})}
            Exec("INSERT INTO au_CB (Urut, Kode, Nama, CB, Parent) VALUES (@p0, @p1, @p2, @p3, N'')", branch)
        Next
        ' Copying ID and Nama keeps at_CB in step with au_CB, so the edit and delete asserts can
        ' look up the same ID in both.
        Exec("INSERT INTO at_CB (ID, Nama) SELECT ID, Nama FROM au_CB")
        ' BranchNo 1 matches the CB of Jambi and Bungo, the two rows the grid is expected to show.
        AppSettings.BranchNo = "1"
        AppSettings.StartInAddMode = False
        ' The rights update in the first branch test targets UserRights rows with this same code.
        Grant("Update Kabupaten")
    End Sub

    <Fact>
    Public Sub RecordForm2_AddsEditsAndDeletesABranchOfTheCompany()
        SeedBranches()
        Dim screen = Open(New RecordForm2)
        Assert.Equal(2, screen.GridView1.RowCount)
        ' The parent list offers the branches by name.
        Assert.Equal({"Jambi", "Bungo", "Padang"}, CType(screen.LookUpEditParent.Properties.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Name"))))

        ' A new branch takes the company's next code.
        screen.btnAdd.PerformClick()
        ' Company 1 already has KC00001 and KC00002, so the next code is KC00003, and its Urut of
        ' 3 follows the company's highest Urut, 2.
        Assert.Equal("KC00003", screen.txtCode.Text)
        screen.txtName.Text = "Muara Bungo"
        screen.btnOK.PerformClick()
        Dim added = Query("SELECT ID, Urut, CB, Parent FROM au_CB WHERE Kode = N'KC00003'")
        Assert.Equal(1, added.Rows.Count)
        Assert.Equal(3, CInt(added.Rows(0)("Urut")))
        Assert.Equal("1", added.Rows(0)("CB"))
        ' Parent holds a name, Bungo, not an ID, and CB holds the company as the text 1.
        Assert.Equal("Bungo", added.Rows(0)("Parent"))
        Dim id = CInt(added.Rows(0)("ID"))
        Assert.Equal("Muara Bungo", Query("SELECT Nama FROM at_CB WHERE ID = " & id).Rows(0)(0))
        Assert.Equal(3, screen.GridView1.RowCount)

        ' Picked and renamed, in both tables.
        screen.GridView1.FocusedRowHandle = 2
        ' Row handle 2 is the new branch, company 1's third row.
        Raise(screen._dataGrid.Controls(0), "OnClick", EventArgs.Empty)
        screen.btnEdit.PerformClick()
        screen.txtName.Text = "Bungo Kota"
        screen.btnOK.PerformClick()
        Assert.Equal("Bungo Kota", Query("SELECT Nama FROM au_CB WHERE ID = " & id).Rows(0)(0))
        Assert.Equal("Bungo Kota", Query("SELECT Nama FROM at_CB WHERE ID = " & id).Rows(0)(0))

        ' Picked and deleted from both tables.
        screen.GridView1.FocusedRowHandle = 2
        Raise(screen._dataGrid.Controls(0), "OnClick", EventArgs.Empty)
        Answering(DialogResult.Yes, Sub() screen.btnDelete.PerformClick())
        ' The row is gone from both tables, and the grid is back to company 1's two branches.
        Assert.Equal(0, Query("SELECT ID FROM au_CB WHERE ID = " & id).Rows.Count)
        Assert.Equal(0, Query("SELECT ID FROM at_CB WHERE ID = " & id).Rows.Count)
        Assert.Equal(2, screen.GridView1.RowCount)

        ' In a role but the first, a user without access to the branches cannot edit one by double-click.
        Exec("UPDATE UserRights SET CanOpen = 0 WHERE UserId = @p0 AND RightCode = N'Update Kabupaten'", AppSettings.UserId)
        FirstRole()
        My.Forms.SessionInfo.CurrentRole.Items.Add("Branch")
        ' Adding an item and selecting index 1 moves the role off its first entry before the
        ' double-click.
        My.Forms.SessionInfo.CurrentRole.SelectedIndex = 1
        screen.GridView1.FocusedRowHandle = 0
        ' The double-click's message is answered OK; the asserts then expect the OK button still
        ' disabled.
        Answering(DialogResult.OK, Sub() Raise(screen._dataGrid.Controls(0), "OnDoubleClick", EventArgs.Empty))
        FirstRole()
        Assert.False(screen.btnOK.Enabled)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RecordForm2_RefusesARepeatedCodeAndKeepsABranchThatLoadingsUse()
        SeedBranches()
        Dim jambi = CInt(Query("SELECT ID FROM au_CB WHERE Nama = N'Jambi'").Rows(0)(0))
        ' A loading whose CabangTujuanID is Jambi's ID; CabangID 0 matches no seeded branch.
        Exec("INSERT INTO AT_Muat (CabangID, CabangTujuanID) VALUES (0, @p0)", jambi)
        Dim screen = Open(New RecordForm2)
        screen.btnAdd.PerformClick()
        ' KC00002 is already Bungo's code in company 1, so the save is expected to refuse it after
        ' an OK message.
        screen.txtCode.Text = "KC00002"
        screen.txtName.Text = "Tebo"
        Answering(DialogResult.OK, Sub() screen.btnOK.PerformClick())
        Assert.Equal(0, Query("SELECT ID FROM au_CB WHERE Nama = N'Tebo'").Rows.Count)

        ' btnCANCEL is pressed before row 0 is picked for deletion; the Jambi row must still be
        ' stored afterwards.
        screen.btnCANCEL.PerformClick()
        screen.GridView1.FocusedRowHandle = 0
        Raise(screen._dataGrid.Controls(0), "OnClick", EventArgs.Empty)
        Answering(DialogResult.Yes, Sub() screen.btnDelete.PerformClick())
        ' Jambi's ID is still in au_CB, while a loading points at it.
        Assert.Equal(1, Query("SELECT ID FROM au_CB WHERE ID = " & jambi).Rows.Count)
        screen.Close()
    End Sub
End Class

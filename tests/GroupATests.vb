' Screens against the SQL Server stand-in (db/A_group.sql, db/MsStore.sql): each screen is opened
' under Xvfb, filled in and its buttons pressed as a user would, and the result read back from the screen or
' the database.
<Collection("Database")>
Public Class GroupATests

    ''' <summary>
    ''' xUnit creates a new instance of the test class for each test, so every test below starts as
    ''' user A1. The UserRights rows that the tests delete and grant belong to this user.
    ''' </summary>
    Public Sub New()
        AppSettings.UserId = "A1"
    End Sub

    ' ---- CodeMaintenanceForm: the units ----

    <Fact>
    Public Sub CodeMaintenanceFormAddsEditsAndDeletesAUnit()
        ' The saved unit's Founder column is later expected to be 5, so this value is carried into
        ' the new row.
        AppSettings.FOUND = "5"
        ' The add, edit and delete rights are granted before the form opens. The refusal test
        ' below shows that without them Add leaves the details disabled.
        Grant("btnAdd") : Grant("btnEdit") : Grant("btnDel")
        Using f As New CodeMaintenanceForm
            f.Show()
            f._addButton.PerformClick()
            ' The boxes map onto columns this way, as the assertions below show: _itemTextBox goes
            ' to NameArab, _shortNameTextBox to NameEng, _nameTextBox to Code ("KG") and
            ' _codeTextBox to Type (2).
            f._itemTextBox.Text = "Kilogram AR"
            f._shortNameTextBox.Text = "Kilogram"
            f._nameTextBox.Text = "KG"
            f._codeTextBox.Text = "2"
            f._activeCheckBox.Checked = True
            f._saveButton.PerformClick()
            ' The row is read back by the code typed into _nameTextBox. Its ID then keys every
            ' later query, so edit and delete are checked on this same row.
            Dim unit = Query("SELECT ID, NameArab, NameEng, Code, Type, Founder, Active FROM Units WHERE Code = 'KG'").Rows(0)
            Assert.Equal("Kilogram AR", unit("NameArab"))
            Assert.Equal("Kilogram", unit("NameEng"))
            Assert.Equal(2, CInt(unit("Type")))
            Assert.Equal(5, CInt(unit("Founder")))
            ' The list shows the new unit; a click loads it and Edit saves the changed name.
            Dim row = RowOf(f._gridView, "Code", "KG")
            ' Focusing the row does not load it into the boxes. The click raised on the grid's
            ' inner control does that, which is why each focus is followed by a raised OnClick.
            f._gridView.FocusedRowHandle = row
            Raise(f._gridControl.Controls(0), "OnClick", EventArgs.Empty)
            Assert.Equal("Kilogram", f._shortNameTextBox.Text)
            f._editButton.PerformClick()
            f._shortNameTextBox.Text = "Kilo"
            f._saveButton.PerformClick()
            ' Edit changed only the short name. NameArab is checked to be unchanged, so the save
            ' updated row ID in place instead of adding another unit.
            Assert.Equal("Kilo", Query("SELECT NameEng FROM Units WHERE ID = " & unit("ID")).Rows(0)(0))
            Assert.Equal("Kilogram AR", Query("SELECT NameArab FROM Units WHERE ID = " & unit("ID")).Rows(0)(0))
            f._gridView.FocusedRowHandle = row
            Raise(f._gridControl.Controls(0), "OnClick", EventArgs.Empty)
            ' The row count is taken just before the delete, so the last assertion proves the list
            ' lost exactly one row (for example, 4 listed before and 3 after).
            Dim listed = f._gridView.RowCount
            ' Yes answers the delete confirmation. With any other answer the row would still be in
            ' Units.
            Answering(DialogResult.Yes, Sub() f._deleteButton.PerformClick())
            Assert.Equal(0, Query("SELECT ID FROM Units WHERE ID = " & unit("ID")).Rows.Count)
            Assert.Equal(listed - 1, f._gridView.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub CodeMaintenanceFormRefusesAnAddWithoutTheRight()
        AppSettings.FOUND = "5"
        ' All of A1's rights are removed. Add is then answered with OK to its message, and the
        ' details group must stay disabled.
        Exec("DELETE FROM UserRights WHERE UserId = 'A1'")
        Using f As New CodeMaintenanceForm
            f.Show()
            Answering(DialogResult.OK, Sub() f._addButton.PerformClick())
            Assert.False(f._detailsGroupBox.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub CodeMaintenanceFormEditsOnDoubleClickWithTheEditRightAndNeedsAName()
        AppSettings.FOUND = "6"
        ' Founder 6 is cleared and given one unit, so row 0 of the list is the Metre unit whatever
        ' other units exist.
        Exec("DELETE FROM UserRights WHERE UserId = 'A1'; DELETE FROM Units WHERE Founder = 6; INSERT INTO Units (NameArab, NameEng, Code, Type, Founder, Active) VALUES (N'Metre AR', N'Metre', N'M', 1, 6, 1)")
        Grant("btnEdit")
        Using f As New CodeMaintenanceForm
            f.Show()
            f._gridView.FocusedRowHandle = 0
            ' The double-click alone, with only the edit right, must open the details for editing.
            Raise(f._gridControl.Controls(0), "OnDoubleClick", EventArgs.Empty)
            Assert.True(f._detailsGroupBox.Enabled)
            ' A name of only a space counts as missing. The save shows a message answered with OK,
            ' and NameArab keeps "Metre AR".
            f._itemTextBox.Text = " "
            Answering(DialogResult.OK, Sub() f._saveButton.PerformClick())
            Assert.Equal("Metre AR", Query("SELECT NameArab FROM Units WHERE Founder = 6").Rows(0)(0))
        End Using
    End Sub

    ' ---- CodeMaintenanceForm2: the stores ----

    Private Sub SeedStoreLists()
        AppSettings.ModuleID = "1"
        ' The lists are emptied and refilled first so their indices are known: one city, Bandung,
        ' with postal code 40111; the scenarios CASH and CREDIT 30; and the departments Food and
        ' Toys. ModuleID 1 matches the value set just above.
        Exec("DELETE FROM MsCity; DELETE FROM MsZipcode; DELETE FROM PostScenary; DELETE FROM MsDepartment;" &
            " INSERT INTO MsCity (Name, ModuleID) VALUES ('Bandung', 1);" &
            " INSERT INTO MsZipcode (Zipcode, CityID) SELECT '40111', CityID FROM MsCity WHERE Name = 'Bandung';" &
            " INSERT INTO PostScenary (Scenary, ModuleID) VALUES ('CASH', 1); INSERT INTO PostScenary (Scenary, ModuleID) VALUES ('CREDIT 30', 1);" &
            " INSERT INTO MsDepartment (Name) VALUES ('Food'); INSERT INTO MsDepartment (Name) VALUES ('Toys')")
        Grant("MsStore")
    End Sub

    <Fact>
    Public Sub CodeMaintenanceForm2AddsListsEditsAndDeletesAStore()
        SeedStoreLists()
        Using f As New CodeMaintenanceForm2
            f.Show()
            f._newButton.PerformClick()
            f._codeTextBox.Text = "TK-01"
            f._passwordTextBox.Text = "pw"
            f._nameTextBox.Text = "Jl. Braga 5"
            f._codeCombo.SelectedIndex = 0
            ' The checked combo takes the scenario's PostScenaryID as text, not its name.
            f._checkedComboBox.EditValue = Query("SELECT PostScenaryID FROM PostScenary WHERE Scenary = 'CREDIT 30'").Rows(0)(0).ToString()
            f._saveButton.PerformClick()
            Dim store = Query("SELECT RecordID, Address FROM MsStore WHERE StoreID = 'TK-01'").Rows(0)
            Assert.Equal("Jl. Braga 5", store("Address"))
            ' A store saves one StoreDepartment row per department. Two are expected here, as many
            ' as were seeded.
            Assert.Equal(2, Query("SELECT * FROM StoreDepartment WHERE RecordID = " & store("RecordID")).Rows.Count)
            ' The list shows it under its credit scenario, and the search box filters it.
            f._searchTextBox.Text = "TK-0"
            ' The assertion expects the prefix "TK-0" to leave one row, shown under the scenario
            ' chosen at save.
            Assert.Equal(1, f._gridView.RowCount)
            Assert.Equal("CREDIT 30", f._gridView.GetRowCellValue(0, "Scenary"))
            f._gridView.FocusedRowHandle = 0
            ' The click loads the store into the boxes; Edit acts on that loaded store.
            Raise(f._dataGrid.Controls(0), "OnClick", EventArgs.Empty)
            f._editButton.PerformClick()
            f._nameTextBox.Text = "Jl. Asia Afrika 1"
            f._saveButton.PerformClick()
            Assert.Equal("Jl. Asia Afrika 1", Query("SELECT Address FROM MsStore WHERE RecordID = " & store("RecordID")).Rows(0)(0))
            f._gridView.FocusedRowHandle = 0
            Raise(f._dataGrid.Controls(0), "OnClick", EventArgs.Empty)
            Answering(DialogResult.Yes, Sub() f._deleteButton.PerformClick())
            Assert.Equal(0, Query("SELECT * FROM MsStore WHERE RecordID = " & store("RecordID")).Rows.Count)
            ' Deleting the store must also remove its StoreDepartment rows.
            Assert.Equal(0, Query("SELECT * FROM StoreDepartment WHERE RecordID = " & store("RecordID")).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CodeMaintenanceForm2RefusesAStoreCodeTwice()
        SeedStoreLists()
        ' A store with code TK-02 exists before the form opens. The second save of that code is
        ' refused with a message, and one row remains.
        Exec("INSERT INTO MsStore (StoreID, Password) VALUES ('TK-02', 'x')")
        Using f As New CodeMaintenanceForm2
            f.Show()
            f._newButton.PerformClick()
            f._codeTextBox.Text = "TK-02"
            f._passwordTextBox.Text = "pw"
            f._codeCombo.SelectedIndex = 0
            Answering(DialogResult.OK, Sub() f._saveButton.PerformClick())
            Assert.Equal(1, Query("SELECT * FROM MsStore WHERE StoreID = 'TK-02'").Rows.Count)
        End Using
    End Sub

    ' The postal codes follow the city: an add lists the chosen city's, a click the store's own.
    <Fact>
    Public Sub CodeMaintenanceForm2ListsThePostalCodesOfTheCity()
        SeedStoreLists()
        Exec("INSERT INTO MsCity (Name, ModuleID) VALUES ('Jakarta', 1);" &
            " INSERT INTO MsZipcode (Zipcode, CityID) SELECT '10110', CityID FROM MsCity WHERE Name = 'Jakarta'")
        Using f As New CodeMaintenanceForm2
            f.Show()
            f._newButton.PerformClick()
            f._categoryCombo.SelectedIndex = 1
            ' Setting SelectedIndex from code does not raise SelectionChangeCommitted, so the test
            ' raises it itself. This makes the postal codes follow the second city, whose code
            ' 10110 is expected.
            Raise(f._categoryCombo, "OnSelectionChangeCommitted", EventArgs.Empty)
            f._codeTextBox.Text = "TK-03"
            f._passwordTextBox.Text = "pw"
            ' Index 0 is the first postal code of the city committed above, so the store saves
            ' with 10110.
            f._codeCombo.SelectedIndex = 0
            f._saveButton.PerformClick()
            Assert.Equal("10110", Query("SELECT z.Zipcode FROM MsStore s JOIN MsZipcode z ON z.ZipcodeID = s.ZipcodeID WHERE s.StoreID = 'TK-03'").Rows(0)(0))
            ' The category goes back to the first city without a commit, so the click must show
            ' the store's own postal code and not Bandung's.
            f._categoryCombo.SelectedIndex = 0
            f._gridView.FocusedRowHandle = RowOf(f._gridView, "KODE TOKO", "TK-03")
            Raise(f._dataGrid.Controls(0), "OnClick", EventArgs.Empty)
            Assert.Equal("10110", f._codeCombo.GetItemText(f._codeCombo.SelectedItem))
        End Using
    End Sub

    ' New asks for the menu right, which the user lacks here, in every role but the first (the
    ' unrestricted one), and then for the add right, which the user holds.
    <Fact>
    Public Sub CodeMaintenanceForm2AsksForTheMenuRightInEveryRoleButTheFirst()
        SeedStoreLists()
        ' The store menu right stays, but CanOpen is turned off for A1.
        Exec("UPDATE UserRights SET CanOpen = 0 WHERE UserId = 'A1' AND RightCode = 'MsStore'")
        FirstRole()
        ' A second role, "Branch", is added after the first. The loop opens the form once in each
        ' role.
        My.Forms.SessionInfo.CurrentRole.Items.Add("Branch")
        Dim addModes As New List(Of Boolean)
        For Each index In {0, 1}
            My.Forms.SessionInfo.CurrentRole.SelectedIndex = index
            Using f = Open(New CodeMaintenanceForm2)
                Answering(DialogResult.OK, Sub() f._newButton.PerformClick())
                ' Save enabled means New went on to add mode. The expected {True, False} shows the
                ' first role skips the menu right and the second is refused by it.
                addModes.Add(f._saveButton.Enabled)
            End Using
        Next
        ' The first role is selected again, so the later tests in the collection run in it.
        FirstRole()
        Assert.Equal({True, False}, addModes)
    End Sub

    ' ---- CustomerForm: the fishermen ----

    Private Function OpenCustomerForm() As CustomerForm
        ' BranchNo is set before the form is created; the rows read back in these tests carry
        ' CompanyID 1.
        AppSettings.BranchNo = "1"
        Grant("CustomerForm")
        Dim f As New CustomerForm
        f.Show()
        ' F8 in the list shows the New and delete buttons.
        Raise(f.ItemsGrid.Controls(0), "OnKeyDown", New KeyEventArgs(Keys.F8))
        Return f
    End Function

    ''' <summary>
    ''' The boxes hold other fields than their names suggest: CodeBox is stored as Fwing, AddressBox
    ''' as Code, and NameBox as AWing. PhoneBox's "Ghat Road" is what the list loads back.
    ''' </summary>
    Private Sub AddFisherman(f As CustomerForm, fwing As String, code As String)
        f.NewButton.PerformClick()
        f.CodeBox.Text = fwing
        f.NameBox.Text = "Abdul Karim"
        f.AddressBox.Text = code
        f.PhoneBox.Text = "Ghat Road"
        f.SaveButton.PerformClick()
    End Sub

    Private Sub SelectRow(f As CustomerForm, code As String)
        ' The row is found by its agnt_Code column, which shows the code typed into AddressBox.
        f.ItemsGridView.FocusedRowHandle = RowOf(f.ItemsGridView, "agnt_Code", code)
        Raise(f.ItemsGrid.Controls(0), "OnClick", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub CustomerFormAddsAFishermanWithHisLedgerSetUp()
        Using f = OpenCustomerForm()
            AddFisherman(f, "FW-1", "C-100")
            Dim id = CInt(Query("SELECT ID FROM CustomerInfo WHERE Code = 'C-100'").Rows(0)(0))
            Assert.Equal("FW-1", Query("SELECT Fwing FROM CustomerInfo WHERE ID = " & id).Rows(0)(0))
            Assert.Equal(1, Query("SELECT * FROM CustomerGroup WHERE CustomerID = " & id).Rows.Count)
            ' One save sets up the whole ledger: one CustomerGroup row, ten CustomerLedger rows,
            ' and a map whose Payable and Sales names start with "Payable-" and "Sales-".
            Assert.Equal(10, Query("SELECT * FROM CustomerLedger WHERE CustomerID = " & id).Rows.Count)
            Dim map = Query("SELECT Payable, Sales FROM CustomerLedgerMap WHERE CustomerID = " & id).Rows(0)
            Assert.StartsWith("Payable-", CStr(map("Payable")))
            Assert.StartsWith("Sales-", CStr(map("Sales")))
            Assert.Equal("Customer Added", My.Forms.SessionInfo.StatusBarLabel.Text)
            ' The list shows the new fisherman.
            SelectRow(f, "C-100")
            ' PhoneBox holding "Ghat Road" after the click shows the new row was listed and
            ' loaded.
            Assert.Equal("Ghat Road", f.PhoneBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CustomerFormEditsAFishermanAndAddsHisDetails()
        Using f = OpenCustomerForm()
            AddFisherman(f, "FW-2", "C-200")
            SelectRow(f, "C-200")
            f.EditButton.PerformClick()
            f.NameBox.Text = "Rahim Uddin"
            f.SaveButton.PerformClick()
            Dim id = Query("SELECT ID FROM CustomerInfo WHERE Code = 'C-200'").Rows(0)(0)
            ' An edit writes the new name to AWing in CustomerInfo. It also writes a
            ' CustomerDetails row with CompanyID 1 and the same AWing.
            Assert.Equal("Rahim Uddin", Query("SELECT AWing FROM CustomerInfo WHERE ID = " & id).Rows(0)(0))
            Dim details = Query("SELECT CompanyID, AWing FROM CustomerDetails WHERE CustomerID = " & id).Rows(0)
            Assert.Equal(1, CInt(details("CompanyID")))
            Assert.Equal("Rahim Uddin", details("AWing"))
        End Using
    End Sub

    <Fact>
    Public Sub CustomerFormDeletesAFisherman()
        Using f = OpenCustomerForm()
            AddFisherman(f, "FW-3", "C-300")
            SelectRow(f, "C-300")
            ' ConfirmButton is the delete here, answered Yes at its prompt.
            Answering(DialogResult.Yes, Sub() f.ConfirmButton.PerformClick())
            Assert.Equal(0, Query("SELECT * FROM CustomerInfo WHERE Code = 'C-300'").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CustomerFormRefusesACodeTheCompanyHasAlready()
        ' The code C-400 is already taken for company 1 before the form opens. The add is refused
        ' with a message answered OK, and one row remains.
        Exec("INSERT INTO CustomerInfo (CompanyID, Code, Fwing) VALUES (1, 'C-400', 'FW-4')")
        Using f = OpenCustomerForm()
            Answering(DialogResult.OK, Sub() AddFisherman(f, "FW-5", "C-400"))
            Assert.Equal(1, Query("SELECT * FROM CustomerInfo WHERE Code = 'C-400'").Rows.Count)
        End Using
    End Sub

    ' A code added on the screen is the company's too: adding it again is refused.
    <Fact>
    Public Sub CustomerFormRefusesACodeAddedOnTheScreenBefore()
        Using f = OpenCustomerForm()
            AddFisherman(f, "FW-7", "C-700")
            ' The second add of C-700 in the same session is refused, just as a code already in
            ' the database is.
            Answering(DialogResult.OK, Sub() AddFisherman(f, "FW-8", "C-700"))
            Assert.Equal(1, Query("SELECT * FROM CustomerInfo WHERE Code = 'C-700'").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CustomerFormAddsALookupValueWithF2()
        Using f = OpenCustomerForm()
            f.NewButton.PerformClick()
            f.StatusBox.Text = "CHILLED"
            ' F2 in the status box saves its text as a LookupData row with Category POPUP for
            ' company 1.
            Answering(DialogResult.OK, Sub() Raise(f.StatusBox, "OnKeyDown", New KeyEventArgs(Keys.F2)))
            Assert.Equal(1, Query("SELECT * FROM LookupData WHERE Code = 'CHILLED' AND Category = 'POPUP' AND CompanyID = 1").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CustomerFormExportsItsListToTheFileTheUserNames()
        Dim file = NewFile("fishermen")
        Using f = OpenCustomerForm()
            AddFisherman(f, "FW-6", "C-600")
            ' The export writes to the chosen name with ".xls" added.
            ChoosingFile(file, Sub() f.ExportMenuItem.PerformClick())
        End Using
        ' The cells are read after the form is disposed. The file is deleted before the
        ' assertions, so a failing assertion leaves no file behind.
        Dim cells = SheetCells(file & ".xls")
        IO.File.Delete(file & ".xls")
        Assert.Contains("C-600", cells)
        Assert.Contains("Ghat Road", cells)
    End Sub
End Class

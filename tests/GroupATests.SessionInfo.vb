' Group A's screens that wait for the main window (SessionInfo) to enter the build: CodeMaintenanceForm2
' and CustomerForm. This file enters the test build with them (tests/Tests.vbproj removes it until then).
Partial Public Class GroupATests

    ' ---- CodeMaintenanceForm2: the stores ----

    Private Sub SeedStoreLists()
        AppSettings.ModuleID = "1"
        Run("DELETE FROM MsCity; DELETE FROM MsZipcode; DELETE FROM PostScenary; DELETE FROM MsDepartment;" &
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
            f._checkedComboBox.EditValue = Query("SELECT PostScenaryID FROM PostScenary WHERE Scenary = 'CREDIT 30'").Rows(0)(0).ToString()
            f._saveButton.PerformClick()
            Dim store = Query("SELECT RecordID, Address FROM MsStore WHERE StoreID = 'TK-01'").Rows(0)
            Assert.Equal("Jl. Braga 5", store("Address"))
            Assert.Equal(2, Query("SELECT * FROM StoreDepartment WHERE RecordID = " & store("RecordID")).Rows.Count)
            ' The list shows it under its credit scenario, and the search box filters it.
            f._searchTextBox.Text = "TK-0"
            Assert.Equal(1, f._gridView.RowCount)
            Assert.Equal("CREDIT 30", f._gridView.GetRowCellValue(0, "Scenary"))
            f._gridView.FocusedRowHandle = 0
            Raise(f._dataGrid.Controls(0), "OnClick", EventArgs.Empty)
            f._editButton.PerformClick()
            f._nameTextBox.Text = "Jl. Asia Afrika 1"
            f._saveButton.PerformClick()
            Assert.Equal("Jl. Asia Afrika 1", Query("SELECT Address FROM MsStore WHERE RecordID = " & store("RecordID")).Rows(0)(0))
            f._gridView.FocusedRowHandle = 0
            Raise(f._dataGrid.Controls(0), "OnClick", EventArgs.Empty)
            Answer("Yes")
            f._deleteButton.PerformClick()
            Assert.Equal(0, Query("SELECT * FROM MsStore WHERE RecordID = " & store("RecordID")).Rows.Count)
            Assert.Equal(0, Query("SELECT * FROM StoreDepartment WHERE RecordID = " & store("RecordID")).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CodeMaintenanceForm2RefusesAStoreCodeTwice()
        SeedStoreLists()
        Run("INSERT INTO MsStore (StoreID, Password) VALUES ('TK-02', 'x')")
        Using f As New CodeMaintenanceForm2
            f.Show()
            f._newButton.PerformClick()
            f._codeTextBox.Text = "TK-02"
            f._passwordTextBox.Text = "pw"
            f._codeCombo.SelectedIndex = 0
            Answer("OK")
            f._saveButton.PerformClick()
            Assert.Equal(1, Query("SELECT * FROM MsStore WHERE StoreID = 'TK-02'").Rows.Count)
        End Using
    End Sub
    ' ---- CustomerForm: the fishermen ----

    Private Function OpenCustomerForm() As CustomerForm
        AppSettings.bvzq = "1"
        Grant("CustomerForm")
        Dim f As New CustomerForm
        f.Show()
        ' F8 in the list shows the New and delete buttons.
        Raise(f.ItemsGrid.Controls(0), "OnKeyDown", New KeyEventArgs(Keys.F8))
        Return f
    End Function

    Private Sub AddFisherman(f As CustomerForm, fwing As String, code As String)
        f.NewButton.PerformClick()
        f.CodeBox.Text = fwing
        f.NameBox.Text = "Abdul Karim"
        f.AddressBox.Text = code
        f.PhoneBox.Text = "Ghat Road"
        f.SaveButton.PerformClick()
    End Sub

    Private Sub SelectRow(f As CustomerForm, code As String)
        Dim v = f.ItemsGridView
        v.FocusedRowHandle = Enumerable.Range(0, v.RowCount).First(Function(h) CStr(v.GetRowCellValue(h, "agnt_Code")) = code)
        Raise(f.ItemsGrid.Controls(0), "OnClick", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub CustomerFormAddsAFishermanWithHisLedgerSetUp()
        Using f = OpenCustomerForm()
            AddFisherman(f, "FW-1", "C-100")
            Dim id = CInt(Query("SELECT ID FROM CustomerInfo WHERE Code = 'C-100'").Rows(0)(0))
            Assert.Equal("FW-1", Query("SELECT Fwing FROM CustomerInfo WHERE ID = " & id).Rows(0)(0))
            Assert.Equal(1, Query("SELECT * FROM CustomerGroup WHERE CustomerID = " & id).Rows.Count)
            Assert.Equal(10, Query("SELECT * FROM CustomerLedger WHERE CustomerID = " & id).Rows.Count)
            Dim map = Query("SELECT Payable, Sales FROM CustomerLedgerMap WHERE CustomerID = " & id).Rows(0)
            Assert.StartsWith("Payable-", CStr(map("Payable")))
            Assert.StartsWith("Sales-", CStr(map("Sales")))
            Assert.Equal("Customer Added", My.Forms.SessionInfo.bdas.Text)
            ' The list shows the new fisherman.
            SelectRow(f, "C-100")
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
            Answer("Yes")
            f.ConfirmButton.PerformClick()
            Assert.Equal(0, Query("SELECT * FROM CustomerInfo WHERE Code = 'C-300'").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CustomerFormRefusesACodeTheCompanyHasAlready()
        Run("INSERT INTO CustomerInfo (CompanyID, Code, Fwing) VALUES (1, 'C-400', 'FW-4')")
        Using f = OpenCustomerForm()
            Answer("OK")
            AddFisherman(f, "FW-5", "C-400")
            Assert.Equal(1, Query("SELECT * FROM CustomerInfo WHERE Code = 'C-400'").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CustomerFormAddsALookupValueWithF2()
        Using f = OpenCustomerForm()
            f.NewButton.PerformClick()
            f.StatusBox.Text = "CHILLED"
            Answer("OK")
            Raise(f.StatusBox, "OnKeyDown", New KeyEventArgs(Keys.F2))
            Assert.Equal(1, Query("SELECT * FROM LookupData WHERE Code = 'CHILLED' AND Category = 'POPUP' AND CompanyID = 1").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CustomerFormExportsItsListToTheFileTheUserNames()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "fishermen" & Guid.NewGuid().ToString("N"))
        Using f = OpenCustomerForm()
            AddFisherman(f, "FW-6", "C-600")
            ' The user types the name in the save dialog and saves.
            Dim t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                       t.Stop()
                                       dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                                       dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                                   Next
                               End Sub
            t.Start()
            f.ExportMenuItem.PerformClick()
        End Using
        Using stream = IO.File.OpenRead(file & ".xls")
            Dim sheet = New NPOI.HSSF.UserModel.HSSFWorkbook(stream).GetSheetAt(0)
            Dim cells = Enumerable.Range(1, sheet.LastRowNum).SelectMany(Function(r) sheet.GetRow(r).Cells.Select(Function(c) c.ToString())).ToList()
            Assert.Contains("C-600", cells)
            Assert.Contains("Ghat Road", cells)
        End Using
        IO.File.Delete(file & ".xls")
    End Sub
End Class

' Screens against the SQL Server stand-in (db/H_group.sql): each is opened as the program
' opens it, its input entered and its button pressed, and the result read back from the screen or
' the database.
<Collection("Database")>
Public Class GroupHTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so these defaults are set again
    ''' before every test. Tests that rely on the report screens picking their own dates expect
    ''' January 2024.
    ''' </summary>
    Public Sub New()
        ' The period a sign-in leaves behind, which the report screens take as their default dates.
        AppSettings.PeriodStartDate = #1/1/2024#
        AppSettings.PeriodEndDate = #1/31/2024#
    End Sub

    ''' <summary>
    ''' Empties daruiden and enters two January issues for the same unit, KHO1 (12.5 and 7.5), then
    ''' shows the pivot screen. Both tests that call this read the pivot back from the same two
    ''' rows.
    ''' </summary>
    Private Shared Function OpenGoodsIssues() As ReportForm9
        Exec("DELETE FROM daruiden")
        Exec("INSERT INTO daruiden (NGAY_N_X, THANG, NGAY, NAME, Ma_DV, SLDN, ma_sanpham) VALUES (@p0, 1, 5, N'Rice', N'KHO1', 12.5, N'SP1')", #1/5/2024#)
        Exec("INSERT INTO daruiden (NGAY_N_X, THANG, NGAY, NAME, Ma_DV, SLDN, ma_sanpham) VALUES (@p0, 1, 9, N'Salt', N'KHO1', 7.5, N'SP2')", #1/9/2024#)
        Return Open(New ReportForm9)
    End Function

    <Fact>
    Public Sub ReportForm9_ShowsTheGoodsIssuesInItsPivot()
        Dim screen = OpenGoodsIssues()
        ' The pivot is bound to a typed data set, and DataMember names the table it reads, so the
        ' rows shown are read from the data set rather than from the grid cells.
        Dim shown = CType(screen.PivotGrid.DataSource, TypedDataSet).Tables(screen.PivotGrid.DataMember)
        Assert.Equal(2, shown.Rows.Count)
        ' 12.5 + 7.5 = 20: both inserted issues are expected to reach the pivot, with nothing
        ' dropped or merged.
        Assert.Equal(20.0, shown.Rows.Cast(Of DataRow)().Sum(Function(r) CDbl(r("SLDN"))))
        ' The second row is expected to hold the 9 January issue (SP2), after the 5 January one.
        Assert.Equal("SP2", shown.Rows(1)("ma_sanpham"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub ReportForm9_ExportsItsPivotToTheWorkbookTheUserNames()
        Dim screen = OpenGoodsIssues()
        ' NewFile returns a temporary path ending in a fresh GUID. The extension is added here so
        ' the export writes a workbook that SheetCells can open.
        Dim file = NewFile("pivot") & ".xlsx"
        ' The button captioned "Exit" exports.
        ChoosingFile(file, Sub() screen.ExportButton.PerformClick())
        Dim cells = SheetCells(file)
        IO.File.Delete(file)
        ' By unit, the quantity issued in all.
        Assert.Equal({"KHO1", "20"}, cells.Skip(cells.Count - 2))
        screen.Close()
    End Sub

    ''' <summary>
    ''' The two sales fall on either side of the default end date of 31 January. The first load
    ''' should therefore show one sale, and widening the period should show both.
    ''' </summary>
    <Fact>
    Public Sub SalesPivotForm_ShowsTheSalesOfThePeriodItIsGiven()
        Exec("DELETE FROM DoanhSo")
        Exec("INSERT INTO DoanhSo (MaKH, TenKH, Ngay_DoanhSo, LoaiKhachHang, MySub, DoanhSo) VALUES (N'KH1', N'An', @p0, N'Le', N'A', 100)", #1/10/2024#)
        Exec("INSERT INTO DoanhSo (MaKH, TenKH, Ngay_DoanhSo, LoaiKhachHang, MySub, DoanhSo) VALUES (N'KH2', N'Binh', @p0, N'Si', N'B', 250)", #2/10/2024#)
        Dim screen = Open(New SalesPivotForm)
        Dim shown = CType(screen.PivotGridControl1.DataSource, TypedDataSet).Tables("DoanhSo")
        ' With the period 1 to 31 January set in the constructor, only the 10 January sale lies
        ' inside it. The 10 February one is left out.
        Assert.Equal(1, shown.Rows.Count)
        Assert.Equal("KH1", shown.Rows(0)("MaKH"))

        ' Moving the end date to 28 February and pressing Show takes in the February sale: 100 +
        ' 250 = 350.
        screen.dtpBC_DenNgay.Value = #2/28/2024#
        screen.btnShow.PerformClick()
        shown = CType(screen.PivotGridControl1.DataSource, TypedDataSet).Tables("DoanhSo")
        Assert.Equal(350.0, shown.Rows.Cast(Of DataRow)().Sum(Function(r) CDbl(r("DoanhSo"))))

        ' Exported: the pivot of the customers' orders.
        Dim file = NewFile("doanhso") & ".xlsx"
        ChoosingFile(file, Sub() screen.btnExport.PerformClick())
        Dim cells = SheetCells(file)
        IO.File.Delete(file)
        ' This pivot header cell joins the second customer's name and customer type with the field
        ' name. The assertion therefore depends on the exact text the export writes.
        Assert.Contains("Binh | Si MaKH", cells)
        Assert.Contains("B", cells)
        Assert.Contains("250", cells)
        screen.Close()
    End Sub

    ''' <summary>
    ''' Clears the three fuel tables and enters diary lines for V1 and V2, with one fill and one use
    ''' for V1 only. The screen's rows are only read after Refresh is pressed.
    ''' </summary>
    Private Shared Function ShowFuelHistory() As ReportForm8
        For Each table In {"FuelDiary", "FuelFill", "FuelUse"}
            Exec("DELETE FROM " & table)
        Next
        Exec("INSERT INTO FuelDiary (VehicleCode, DiaryDate, OpeningFuel) VALUES (N'V1', @p0, 100)", #1/5/2024#)
        Exec("INSERT INTO FuelDiary (VehicleCode, DiaryDate, OpeningFuel) VALUES (N'V2', @p0, 40)", #1/6/2024#)
        ' The three filled amounts are 10, 20 and 5.
        Exec("INSERT INTO FuelFill (VehicleCode, FillDate, Afternoon, OrderCodeName, DelayTime) VALUES (N'V1', @p0, 10, 20, 5)", #1/6/2024#)
        Exec("INSERT INTO FuelUse (VehicleCode, UseDate, UsedFuel) VALUES (N'V1', @p0, 30)", #1/7/2024#)
        Dim screen = Open(New ReportForm8)
        ' Opening the screen alone is not relied on to load the grid. The refresh click is what
        ' the tests read afterwards.
        screen.RefreshButton.PerformClick()
        Return screen
    End Function

    <Fact>
    Public Sub ReportForm8_MergesTheDiaryWithTheFuelFilledAndUsed()
        Dim screen = ShowFuelHistory()
        Dim shown = CType(screen.dgv.DataSource, DataTable)
        Assert.Equal(2, shown.Rows.Count)
        Dim v1 = shown.Rows(0)
        ' 35 matches the three amounts filled for V1 (10 + 20 + 5). 70 below matches its opening
        ' 100 less the 30 used.
        Assert.Equal(35.0, CDbl(v1("TotalFuel")))
        Assert.Equal(30.0, CDbl(v1("UsedFuel")))
        Assert.Equal(70.0, CDbl(v1("EndTime")))
        Assert.Equal(65.0, CDbl(v1("FinalTime")))
        ' A vehicle with no fuel rows keeps its diary line with the fuel columns empty.
        Assert.True(IsDBNull(shown.Rows(1)("TotalFuel")))
        screen.Close()
    End Sub

    <Fact>
    Public Sub ReportForm8_PreviewsAndExportsTheHistory()
        Dim screen = ShowFuelHistory()
        ' The trailing space matters. The preview title is expected to be this setting followed
        ' straight by the fixed heading, with nothing added between them.
        AppSettings.ReportCompName = "ACME "
        Dim title As String = Nothing, rows As DataTable = Nothing
        ' The preview is modal, so it is read and closed from inside the handler while the click
        ' is still waiting on it. Without preview.Close the click would never return.
        OnDialog(Sub(preview)
                     title = preview.Controls.OfType(Of Label)().Single().Text
                     rows = CType(preview.Controls.OfType(Of DataGridView)().Single().DataSource, DataTable)
                     preview.Close()
                 End Sub, Sub() screen.btn_Prive.PerformClick())
        ' The heading texts are joined without a separator, as the assertion spells out.
        Assert.Equal("ACME BÁO CÁONhật ký", title)
        Assert.Equal(2, rows.Rows.Count)

        Dim file = NewFile("nhatky") & ".xlsx"
        ChoosingFile(file, Sub() screen.ExportButton.PerformClick())
        Dim cells = SheetCells(file)
        IO.File.Delete(file)
        Assert.Contains("V2", cells)
        Assert.Contains("65", cells)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RptPrintingSale_History_ListsTheHistoryAndSendsEachRowForExport()
        ' Both tables are emptied so that the export table shows only what this click sends.
        Exec("DELETE FROM TRPRDTIN")
        Exec("DELETE FROM TRPRDTIN_Export")
        Exec("INSERT INTO TRPRDTIN (STT, Name, Description, EmpCode, TransID, [Order]) VALUES (1, N'Sales', N'L1', N'E1', N'T100', 2)")
        Exec("INSERT INTO TRPRDTIN (STT, Name, Description, EmpCode, TransID, [Order]) VALUES (2, N'Stock', N'L1', N'E2', N'T200', 5)")
        Dim screen = Open(New RptPrintingSale_History)
        Assert.Equal(2, screen.grvw_main.DataRowCount)

        ' Yes answers every confirmation the export shows, so each listed row goes on to
        ' TRPRDTIN_Export.
        Answering(DialogResult.Yes, Sub() screen._exportButton.PerformClick())
        Dim sent = Query("SELECT TransID, [Order] FROM TRPRDTIN_Export ORDER BY TransID")
        ' Each TransID is expected to arrive once, and the second row's Order of 5 is carried over
        ' unchanged.
        Assert.Equal({"T100", "T200"}, sent.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("TransID"))).ToArray())
        Assert.Equal(5, CInt(sent.Rows(1)("Order")))
        screen.Close()
    End Sub

    <Fact>
    Public Sub RptPrintingSale_History_ReportsTheRefusalOfATransIDHoldingTheSeparator()
        Exec("DELETE FROM TRPRDTIN")
        Exec("DELETE FROM TRPRDTIN_Export")
        Exec("INSERT INTO TRPRDTIN (STT, Name, Description, EmpCode, TransID, [Order]) VALUES (1, N'Sales', N'L1', N'E1', N'T;100', 2)")
        Dim screen = Open(New RptPrintingSale_History)
        ' The call is split on ";", so TRPRDTIN gets three values for its two parameters.
        Dim shown = Answering(DialogResult.Yes, Sub() screen._exportButton.PerformClick())
        ' Answering returns the texts of every message box in order. The database error is
        ' expected to be the last one shown.
        Assert.StartsWith("Procedure or function TRPRDTIN has too many arguments specified.", shown.Last())
        ' A refused row leaves nothing behind in the export table.
        Assert.Equal(0, Query("SELECT TransID FROM TRPRDTIN_Export").Rows.Count)
        screen.Close()
    End Sub

    ' The delivery list of January, opened: two customers' deliveries and one of December.
    Private Shared Function OpenDeliveries() As SearchForm
        Exec("DELETE FROM rpDelivery")
        Exec("DELETE FROM OrtherCompany")
        For Each customer In {"Alpha", "Beta"}
            Exec("INSERT INTO OrtherCompany (CustomerName, CustomerID, SystemID, Group_CategoryID) VALUES (@p0, @p1, 0, N'Customer')", customer, "C-" & customer)
            Exec("INSERT INTO rpDelivery (RequestDeliveryID, ConfirmedOn, CustomerName, CustomerID, OrderNo, MoveDate, VehicleType, SystemID, CategoryName) VALUES (@p1, @p2, @p0, @p0, @p1, @p2, N'Internal', 0, N'Delivery')", customer, "D-" & customer, #1/15/2024#)
        Next
        ' One outside the period.
        Exec("INSERT INTO rpDelivery (RequestDeliveryID, ConfirmedOn, CustomerName, CustomerID, OrderNo, MoveDate, VehicleType, SystemID, CategoryName) VALUES (N'D-Old', @p0, N'Alpha', N'Alpha', N'D-Old', @p0, N'Internal', 0, N'Delivery')", #12/15/2023#)
        ' The delivery list takes its period from these two text settings, not from the
        ' constructor's dates. That is why the December delivery falls outside it.
        AppSettings.StartAppDate = "2024-01-01"
        AppSettings.EndAppDate = "2024-01-31"
        Return Open(New SearchForm)
    End Function

    <Fact>
    Public Sub SearchForm_FindsTheDeliveriesOfTheChosenCustomer()
        Dim screen = OpenDeliveries()
        ' The customer selector is expected to offer "All" first, followed by each customer of
        ' OrtherCompany in name order.
        Assert.Equal({"All", "Alpha", "Beta"}, screen.FieldSelector.Items.Cast(Of Object)().Select(Function(i) CStr(i)).ToArray())

        screen.SearchButton.PerformClick()
        Assert.Equal(2, screen.ResultsGrid.Rows.Count)
        screen.FieldSelector.SelectedItem = "Beta"
        screen.SearchButton.PerformClick()
        Assert.Equal(1, screen.ResultsGrid.Rows.Count)
        Assert.Equal("D-Beta", screen.ResultsGrid.Rows(0).Cells("Delivery Note").Value)
        ' The status text has two spaces before the colon, and the assertion depends on it.
        Assert.Equal("Total count  : 1", screen.StatusLabel.Text)
        screen.Close()
    End Sub

    <Fact>
    Public Sub SearchForm_ExportsTheDeliveriesFoundUnderTheirHeaders()
        Dim screen = OpenDeliveries()
        screen.SearchButton.PerformClick()
        Dim file = NewFile("delivery") & ".xlsx"
        ChoosingFile(file, Sub() screen.ActionButton.PerformClick())
        Dim cells = SheetCells(file)
        IO.File.Delete(file)
        Assert.Equal("Delivery request ID", cells(0))
        Assert.Contains("D-Beta", cells)
        ' The December delivery lies outside the period, so it must not reach the exported sheet
        ' either.
        Assert.DoesNotContain("D-Old", cells)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ReportForm7_ListsAHotelsAccommodationsAndSavesTheRowsTyped()
        Exec("DELETE FROM HotelAccommodations")
        Exec("INSERT INTO HotelAccommodations (idHotel, idTypeAccommodation, Name, FromDate, ToDate, Unit, PCGID) VALUES (7, 3, N'Single', @p0, @p1, N'room', N'')", #1/1/2024#, #1/31/2024#)
        ' The hotel screen it is opened from: its hotel and accommodation type, and its focused row.
        AppSettings.pPK_CodeOfSubSubSubClassificationOfTheAmount = "ubjm.zbuo.zqs"
        ' The one-row table stands for the hotel screen's grid, with its focused row on hotel 7.
        ' ReportForm7 reads its hotel and accommodation type from that screen's controls.
        Dim hotels As New DataTable
        hotels.Columns.Add("idHotel", GetType(Integer))
        hotels.Rows.Add(7)
        ' The My.Forms default instance is filled before ReportForm7 opens, so it is already in
        ' place when the screen loads.
        My.Forms.AltLabelSet.qqqGrid.DataSource = hotels
        My.Forms.AltLabelSet.qqqHotelId.Text = "7"
        My.Forms.AltLabelSet.qqqTypeOfAccommodationId.Text = "3"
        Dim screen = Open(New ReportForm7)
        Dim rows = CType(screen.qqqGridControl.DataSource, DataTable)
        Assert.Equal("Single", rows.Rows(0)("Name"))
        ' One saved row plus blank rows to type into: eleven in all.
        Assert.Equal(11, rows.Rows.Count)

        ' A listed row changed is updated, a name typed into a blank row is saved; rows left blank are not.
        screen.qqqGridView.SetRowCellValue(0, screen.qqqColumnName, "Single Deluxe")
        screen.qqqGridView.SetRowCellValue(1, screen.qqqColumnName, "Double")
        screen.qqqGridView.SetRowCellValue(1, screen.qqqHiddenIdOfTypeAccommodation1, "room")
        ' The new row's dates are set in the bound table directly, beside the two cells set
        ' through the view.
        rows.Rows(1)("FromDate") = #2/1/2024#
        rows.Rows(1)("ToDate") = #2/28/2024#
        ' After OK, the table is expected to hold the renamed first row and the new second row.
        ' The blank rows add nothing.
        screen.qqqOK.PerformClick()
        Dim saved = Query("SELECT Name, Unit, idHotel, idTypeAccommodation FROM HotelAccommodations ORDER BY ID")
        Assert.Equal({"Single Deluxe", "Double"}, saved.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Name"))).ToArray())
        Assert.Equal("room", saved.Rows(1)("Unit"))
        Assert.Equal(7, CInt(saved.Rows(1)("idHotel")))
        ' Saving is expected to clear this setting, so a later open finds no hotel named.
        Assert.Equal("", AppSettings.pPK_CodeOfSubSubSubClassificationOfTheAmount)
    End Sub

    <Fact>
    Public Sub ReportForm7_ClosesWhenItsCallerNamesNoHotel()
        ' With the setting empty the screen has no hotel, so it shows a message and closes itself.
        AppSettings.pPK_CodeOfSubSubSubClassificationOfTheAmount = ""
        Dim screen As New ReportForm7
        ' The message is answered from inside Open, because the screen shows it while loading.
        Answering(DialogResult.OK, Sub() Open(screen))
        Assert.True(screen.IsDisposed)
    End Sub

    ' The transport codes of company 5 (the rows given: code, name), opened by a user with the
    ' rights the screen checks and the duplicate check on.
    Private Shared Function OpenTransportCodes(ParamArray rows As String()()) As Transport_Information
        ' T_Transport_Place is cleared too, because delete checks whether a place still refers to
        ' a code.
        Exec("DELETE FROM T_Master_Detail")
        Exec("DELETE FROM T_Transport_Place")
        For Each row In rows
            ' Each row is a String(), which the ParamArray takes as its values array. Its code and
            ' name become @p0 and @p1, and the company is fixed at 5.
            Exec("INSERT INTO T_Master_Detail (Master_Detail_Code, Master_Detail_Name, Master_Detail_Kini_name, Master_Detail_Remark, Master_Detail_EN2) VALUES (@p0, @p1, N'KANA', N'', 5)", row)
        Next
        ' Grant and the UserRights cleanup both use this user id, so it must be set before them.
        AppSettings.UserId = "tester"
        Exec("DELETE FROM UserRights WHERE UserId = N'tester'")
        Grant("Master Detail_Insert")
        Grant("Master Detail_Update")
        AppSettings.BranchNo = "5"
        AppSettings.bwbg = "1"
        AppSettings.bwie = ""
        AppSettings.HomeLocation = "KANA"
        AppSettings.DefaultFilter = ""
        Return Open(New Transport_Information)
    End Function

    ' Clicks the listed row of a code, as the user does to load it.
    Private Shared Sub ClickCode(screen As Transport_Information, code As String)
        ' RowOf returns the handle of the first row holding the code. Focusing it stands for the
        ' user moving to that row.
        screen.GridView.FocusedRowHandle = RowOf(screen.GridView, "Master_Detail_Code", code)
        ' The grid's first child control receives OnClick, which loads the focused row into the
        ' edit boxes.
        Raise(screen.DataGrid.Controls(0), "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Function Codes() As String()
        ' Returns "code name" pairs sorted by code, so whole-table expectations can be compared as
        ' simple arrays.
        Return Query("SELECT Master_Detail_Code, Master_Detail_Name FROM T_Master_Detail ORDER BY Master_Detail_Code").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0)) & " " & CStr(r(1))).ToArray()
    End Function

    <Fact>
    Public Sub Transport_Information_AddsACodeOnceForItsCompany()
        ' No rows are passed, so the company starts with no codes.
        Dim screen = OpenTransportCodes()
        Assert.Equal(0, screen.GridView.DataRowCount)
        ' A code with no name is refused.
        screen.NewButton.PerformClick()
        screen.SearchTextBox.Text = "TR02"
        ' The code is in SearchTextBox and the name in CodeTextBox. Leaving the name empty is
        ' expected to be refused, with its message answered OK.
        Answering(DialogResult.OK, Sub() screen.SaveButton.PerformClick())

        For Each attempt In {1, 2}
            screen.NewButton.PerformClick()
            screen.SearchTextBox.Text = "TR01"
            screen.CodeTextBox.Text = "TRUCK"
            ' The second save of the same code is refused as a duplicate.
            Answering(DialogResult.OK, Sub() screen.SaveButton.PerformClick())
        Next
        Dim saved = Query("SELECT Master_Detail_Code, Master_Detail_Name, Master_Detail_Kini_name, Master_Detail_EN2 FROM T_Master_Detail")
        ' Of three save attempts, only one row is stored: the first lacked a name and the third
        ' repeated TR01.
        Assert.Equal(1, saved.Rows.Count)
        Assert.Equal("TRUCK", saved.Rows(0)("Master_Detail_Name"))
        Assert.Equal("KANA", saved.Rows(0)("Master_Detail_Kini_name"))
        Assert.Equal(5, CInt(saved.Rows(0)("Master_Detail_EN2")))
        ' Cancel leaves edit mode, and the filter is cleared so the list shows every code again.
        screen.CancelButton.PerformClick()
        screen.KeyFilterBox.Text = ""
        Assert.Equal(1, screen.GridView.DataRowCount)
        screen.Close()
    End Sub

    <Fact>
    Public Sub Transport_Information_ChangesACodeAndDeletesOnlyOneNotInUse()
        Dim screen = OpenTransportCodes({"TR01", "TRUCK"}, {"TR02", "VAN"})
        ' TR02 is now referred to by a transport place, which is the case delete must refuse.
        Exec("INSERT INTO T_Transport_Place (Master_Detail_FK) SELECT Master_Detail_PK FROM T_Master_Detail WHERE Master_Detail_Code = N'TR02'")
        ' The name typed in the filter narrows the list.
        screen.CodeFilterBox.Text = "VA"
        Assert.Equal(1, screen.GridView.DataRowCount)
        screen.CodeFilterBox.Text = ""
        ' The filter is emptied before clicking so that RowOf can find TR01 among all the rows.
        ClickCode(screen, "TR01")
        screen.EditButton.PerformClick()
        screen.CodeTextBox.Text = "LORRY"
        screen.SaveButton.PerformClick()
        Assert.Equal({"TR01 LORRY", "TR02 VAN"}, Codes())

        ' A code a transport place refers to stays, whatever the user answers.
        ClickCode(screen, "TR02")
        ' Yes is given to every prompt, yet TR02 is expected to survive. TR01, with no place
        ' referring to it, is expected to go.
        Answering(DialogResult.Yes, Sub() screen.DeleteButton.PerformClick())
        ClickCode(screen, "TR01")
        Answering(DialogResult.Yes, Sub() screen.DeleteButton.PerformClick())
        Assert.Equal({"TR02 VAN"}, Codes())
        screen.Close()
    End Sub

    <Fact>
    Public Sub Transport_Information_RefusesNewImportAndDeleteWithoutTheRights()
        Dim screen = OpenTransportCodes({"TR01", "TRUCK"})
        ' Grant gave every right. Revoking add, edit and delete here leaves the user able only to
        ' open the screen.
        Exec("UPDATE UserRights SET CanAdd = 0, CanEdit = 0, CanDelete = 0 WHERE UserId = N'tester'")
        ' New is expected to show a refusal and leave the edit group disabled.
        Answering(DialogResult.OK, Sub() screen.NewButton.PerformClick())
        Assert.False(screen.SearchGroup.Enabled)
        ' Import is expected to show exactly this one message.
        Assert.Equal({"You do not have access to modify data. Contact administrator to grant permission"}, Answering(DialogResult.OK, Sub() screen.ImportItem.PerformClick()))
        ClickCode(screen, "TR01")
        ' Even when answered Yes, the delete is expected to leave the code in place.
        Answering(DialogResult.Yes, Sub() screen.DeleteButton.PerformClick())
        Assert.Equal({"TR01 TRUCK"}, Codes())
        screen.Close()
    End Sub

    <Fact>
    Public Sub Transport_Information_RegistersAPlaceWithF2AndExportsTheList()
        Dim screen = OpenTransportCodes({"TR01", "TRUCK"})
        ' Emptied so that the single row read below is the one F2 adds.
        Exec("DELETE FROM T_Code_Master")
        screen.NewButton.PerformClick()
        screen.SourceTextBox.Text = "Medan"
        Answering(DialogResult.OK, Sub() Raise(screen.SourceTextBox, "OnKeyDown", New KeyEventArgs(Keys.F2)))
        ' F2 in the place box stores its text under the code type held in the box's Tag. Reading
        ' the Tag keeps the test free of its value.
        Assert.Equal(CStr(screen.SourceTextBox.Tag) & " Medan", String.Join(" ", Query("SELECT Code_Type, Code_Name FROM T_Code_Master").Rows(0).ItemArray))

        screen.CancelButton.PerformClick()
        Dim file = NewFile("codes") & ".xlsx"
        ChoosingFile(file, Sub() screen.ExportExcelItem.PerformClick())
        Assert.Contains("TRUCK", SheetCells(file))
        IO.File.Delete(file)
        screen.Close()
    End Sub

    <Fact>
    Public Sub Transport_Information_HandsThePlacePickedWithF1BackToItsBox()
        Dim screen = OpenTransportCodes()
        Exec("DELETE FROM T_Code_Master; INSERT INTO T_Code_Master (Code_Type, Code_Name) VALUES (N'Transport_Place_A3', N'Jakarta'), (N'Transport_Place_A3', N'Surabaya'), (N'Other', N'Bandung')")
        screen.NewButton.PerformClick()
        ' The box is focused and pending messages handled before F1 is raised, as the user would
        ' be typing in it.
        screen.SourceTextBox.Focus()
        Application.DoEvents()
        ' F1 in the place box lists the places of its kind; the second is picked.
        OnDialog(Sub(lookup)
                     Dim list = lookup.Controls.OfType(Of DataGridView)().Single()
                     ' Only the two Transport_Place_A3 places are listed, so row 1 is the second
                     ' of them. The other code type is left out.
                     list.CurrentCell = list.Rows(1).Cells(0)
                     lookup.AcceptButton.PerformClick()
                 End Sub, Sub() Raise(screen.SourceTextBox, "OnKeyDown", New KeyEventArgs(Keys.F1)))
        Assert.Equal("Surabaya", screen.SourceTextBox.Text)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ReportSelectionForm_ListsTheProductsSearchedAndPrintsThem()
        Exec("DELETE FROM Product")
        Exec("DELETE FROM NhomKho")
        Exec("DELETE FROM NhomKhoLKNhomHang")
        ' Two products have proRelease 1, matching the ClientID set below, and one has 2.
        Exec("INSERT INTO Product (proRelease, nameSearch, proNameVi, proPrice, phieuNum, phieXuatDonGiaVND) VALUES (N'1', N'ao thun', N'Áo thun', 50, 4, 60)")
        Exec("INSERT INTO Product (proRelease, nameSearch, proNameVi, proPrice, phieuNum, phieXuatDonGiaVND) VALUES (N'1', N'quan jean', N'Quần jean', 90, 2, 120)")
        Exec("INSERT INTO Product (proRelease, nameSearch, proNameVi, proPrice, phieuNum, phieXuatDonGiaVND) VALUES (N'2', N'quan tay', N'Quần tây', 70, 1, 80)")
        Exec("INSERT INTO NhomKho (nkName) VALUES (N'Kho A')")
        ' Only the first product is linked to the new warehouse group, so choosing that group
        ' later lists it alone.
        Exec("INSERT INTO NhomKhoLKNhomHang (nklknhkho, nklknhPro) SELECT (SELECT MAX(nkId) FROM NhomKho), propid FROM Product WHERE nameSearch = N'ao thun'")
        ' These settings must be in place before the screen opens, because its first refresh reads
        ' them.
        AppSettings.ClientID = "1"
        AppSettings.InitYear = "2024-01-01"
        Dim screen As New ReportSelectionForm
        ' Each refresh asks whether to skip the stock balances, whose SQL is blanked.
        Answering(DialogResult.Yes, Sub() Open(screen))
        ' Only the two products whose proRelease matches ClientID are expected, in this order.
        Assert.Equal({"Áo thun", "Quần jean"}, screen.datagrid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("tenhang").Value)).ToArray())

        ' Typing in the search box refreshes the list, which asks the stock question again. Among
        ' the listed products, "quan" matches only the jean.
        Answering(DialogResult.Yes, Sub() screen.txtSearch.Text = "quan")
        Assert.Equal(1, screen.datagrid.Rows.Count)
        ' Pressing this button is expected to leave the one searched row listed.
        Answering(DialogResult.Yes, Sub() screen._exportButton.PerformClick())
        Assert.Equal(1, screen.datagrid.Rows.Count)

        ' This button opens the report viewer. Its tab named reduceInput is expected to show the
        ' searched product.
        screen.btndeleteall.PerformClick()
        Dim printed = My.Forms.ReportConfig.CrystalReportViewer1.Controls.OfType(Of TabControl)().Single().TabPages.Cast(Of TabPage)()
        ' The product is found by tab title, so the other tabs in the viewer do not matter.
        Dim rows = CType(printed.Single(Function(p) p.Text = "reduceInput").Controls.OfType(Of DataGridView)().Single().DataSource, DataTable)
        Assert.Equal("Quần jean", rows.Rows(0)("proNameVi"))
        My.Forms.ReportConfig.Close()

        ' A warehouse group chosen lists its products alone.
        screen._branchCombo.SelectedIndex = 0
        ' Clearing the search triggers another refresh, which again asks its question.
        Answering(DialogResult.Yes, Sub() screen.txtSearch.Text = "")
        ' With the group at index 0 chosen, only its single linked product remains.
        Assert.Equal("Áo thun", Assert.Single(screen.datagrid.Rows.Cast(Of DataGridViewRow)()).Cells("tenhang").Value)

        ' A product in stock opened: its listing.
        screen.datagrid.CurrentCell = screen.datagrid.Rows(0).Cells("tenhang")
        ' The double click is raised on the grid itself, with the current cell set first to the
        ' product's name.
        Raise(screen.datagrid, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
        Assert.Contains(My.Forms.ListingForm, My.Forms.SessionInfo.MdiChildren)
        ' Opening the listing is expected to set this setting to "database" and to show the
        ' listing inside the session window.
        Assert.Equal("database", AppSettings.reduceProductCode)
        My.Forms.ListingForm.Close()
        screen.Close()
    End Sub
End Class

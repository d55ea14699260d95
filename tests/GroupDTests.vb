' Screens against the SQL Server stand-in (db/D_group.sql): each screen is opened under Xvfb,
' filled in and its buttons pressed as a user would, and the result read back from the screen or the database.
<Collection("Database")>
Public Class GroupDTests

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test starts with UserId
    ''' "D1", the user that Grant and the rights update in the customer test act on. The Database
    ''' collection keeps these tests from running in parallel with others in that collection, which
    ''' matters because they all rewrite the same tables and the shared static AppSettings.
    ''' </summary>
    Public Sub New()
        AppSettings.UserId = "D1"
    End Sub

    ' ---- PageEditorForm2: the exchange rates ----

    <Fact>
    Public Sub PageEditorForm2ListsAddsEditsAndHidesRates()
        ' Each rate test grants RoadToll before opening the form; the export test below opens it
        ' without any grant.
        Grant("RoadToll")
        ' The table is emptied and refilled in one batch, so the form lists exactly one date,
        ' 2024-01-02, with one USD rate. The rates are inserted as quoted text, and the assertions
        ' below compare them with strings, so they pass only if the columns come back as strings.
        Exec("DELETE FROM spd_Core_CurrencyRate; INSERT INTO spd_Core_CurrencyRate (NgayCapID, NgayUpdate, MaNgoaiTe, TyGiaBan, TyGiaMua, CorporationID, Active) VALUES ('2024-01-02', '2024-01-02', 'USD', '24000', '23800', 1, 1)")
        Using f As New PageEditorForm2
            f.Show()
            ' The rate dates are listed; a click shows the date's rates.
            f._pagesView.FocusedRowHandle = RowOf(f._pagesView, "NgayCapID", "2024-01-02")
            ' Raise calls the protected OnClick by name on the grid's first child control, as a
            ' mouse click would. The focus is set first because the test expects the click to act
            ' on the focused date: it fills lblNgay and lists that date's rates.
            Raise(f._pagesGrid.Controls(0), "OnClick", EventArgs.Empty)
            Assert.Equal("2024-01-02", f.lblNgay.Text)
            ' RowOf must give 0 here: USD is the only rate of 2024-01-02, so it sits in the first
            ' row handle of the rates view.
            Assert.Equal(0, RowOf(f._filesView, "MaNgoaiTe", "USD"))
            ' A new rate of that date: its code, sell and buy rates are saved as typed.
            f.btnExit.PerformClick()
            f.txtMC.Text = "EUR"
            f._titleTextBox.Text = "26000"
            f.txtTP.Text = "25800"
            ' btnInactive performs the save. The assertions below map _titleTextBox to TyGiaBan
            ' (sell) and txtTP to TyGiaMua (buy).
            f.btnInactive.PerformClick()
            ' Rows(0) throws and fails the test if no EUR row was inserted. Its ID is kept for the
            ' hide step at the end.
            Dim eur = Query("SELECT ID, NgayCapID, TyGiaBan, TyGiaMua FROM spd_Core_CurrencyRate WHERE MaNgoaiTe = 'EUR'").Rows(0)
            Assert.Equal("2024-01-02", eur("NgayCapID"))
            Assert.Equal("26000", eur("TyGiaBan"))
            Assert.Equal("25800", eur("TyGiaMua"))
            ' A double click edits a rate: the boxes show its code and its sell and buy rates where
            ' the save reads them, so a saved edit keeps the buy rate.
            f._filesView.FocusedRowHandle = RowOf(f._filesView, "MaNgoaiTe", "USD")
            ' The double click fills the boxes from the focused USD row. Only the sell rate is
            ' changed afterwards, so the buy rate of 23800 survives only if txtTP was filled too.
            Raise(f._filesGrid.Controls(0), "OnDoubleClick", EventArgs.Empty)
            Assert.Equal("USD", f.txtMC.Text)
            Assert.Equal("24000", f._titleTextBox.Text)
            f._titleTextBox.Text = "24100"
            ' Pressed during an edit, the same button must update the USD row rather than insert
            ' another. The next test shows that a second USD rate on one date is refused.
            f.btnInactive.PerformClick()
            Dim usd = Query("SELECT ID, TyGiaBan, TyGiaMua, Active FROM spd_Core_CurrencyRate WHERE MaNgoaiTe = 'USD'").Rows(0)
            Assert.Equal("24100", usd("TyGiaBan"))
            Assert.Equal("23800", usd("TyGiaMua"))
            ' Hiding a rate keeps its row, inactive.
            f._filesView.FocusedRowHandle = RowOf(f._filesView, "MaNgoaiTe", "EUR")
            Raise(f._filesGrid.Controls(0), "OnClick", EventArgs.Empty)
            ' Hiding goes through _editButton, which asks a Yes/No question that Answering answers
            ' with Yes. The query after it reads Rows(0), so the row must still exist, now with
            ' Active false.
            Answering(DialogResult.Yes, Sub() f._editButton.PerformClick())
            Assert.False(CBool(Query("SELECT Active FROM spd_Core_CurrencyRate WHERE ID = " & eur("ID")).Rows(0)(0)))
        End Using
    End Sub

    ''' <summary>
    ''' Checks the uniqueness rule: one rate per code and date.
    ''' </summary>
    <Fact>
    Public Sub PageEditorForm2RefusesASecondRateOfACodeOnOneDate()
        Grant("RoadToll")
        Exec("DELETE FROM spd_Core_CurrencyRate; INSERT INTO spd_Core_CurrencyRate (NgayCapID, NgayUpdate, MaNgoaiTe, TyGiaBan, TyGiaMua, CorporationID, Active) VALUES ('2024-02-01', '2024-02-01', 'USD', '24000', '23800', 1, 1)")
        Using f As New PageEditorForm2
            f.Show()
            f._pagesView.FocusedRowHandle = RowOf(f._pagesView, "NgayCapID", "2024-02-01")
            Raise(f._pagesGrid.Controls(0), "OnClick", EventArgs.Empty)
            f.btnExit.PerformClick()
            f.txtMC.Text = "USD"
            ' USD already has a rate on 2024-02-01, so saving it again must raise a message,
            ' closed here with OK. The count of 1 afterwards shows nothing was inserted.
            Answering(DialogResult.OK, Sub() f.btnInactive.PerformClick())
            Assert.Equal(1, Query("SELECT ID FROM spd_Core_CurrencyRate WHERE MaNgoaiTe = 'USD'").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub PageEditorForm2OpenedWithADateAndACodeSavesThatRateAndCloses()
        Grant("RoadToll")
        ' Two dates are seeded, so the saved row can show whether the form used the date passed to
        ' its constructor or another date it lists.
        Exec("DELETE FROM spd_Core_CurrencyRate; INSERT INTO spd_Core_CurrencyRate (NgayCapID, NgayUpdate, MaNgoaiTe, TyGiaBan, TyGiaMua, CorporationID, Active) VALUES " &
            "('2024-01-02', '2024-01-02', 'USD', '24000', '23800', 1, 1), ('2024-03-04', '2024-03-04', 'USD', '24500', '24300', 1, 1)")
        ' Opened with a date and a code, the form is expected to prefill txtMC with the code. A
        ' save then writes the rate for that date and hides the form.
        Using f As New PageEditorForm2("2024-03-04", "JPY")
            f.Show()
            Assert.Equal("JPY", f.txtMC.Text)
            f._titleTextBox.Text = "160"
            f.txtTP.Text = "158"
            f.btnInactive.PerformClick()
            Assert.False(f.Visible)
        End Using
        ' The row is read after the Using block has disposed the form. NgayUpdate must equal the
        ' date given to the constructor, 2024-03-04.
        Dim jpy = Query("SELECT NgayUpdate, TyGiaBan FROM spd_Core_CurrencyRate WHERE MaNgoaiTe = 'JPY'").Rows(0)
        Assert.Equal("2024-03-04", jpy("NgayUpdate"))
        Assert.Equal("160", jpy("TyGiaBan"))
    End Sub

    <Fact>
    Public Sub PageEditorForm2ExportsItsRateDates()
        Exec("DELETE FROM spd_Core_CurrencyRate; INSERT INTO spd_Core_CurrencyRate (NgayCapID, NgayUpdate, MaNgoaiTe, TyGiaBan, TyGiaMua, CorporationID, Active) VALUES ('2024-05-06', '2024-05-06', 'USD', '24000', '23800', 1, 1)")
        ' NewFile gives a base path, and ChoosingFile answers the save dialog with it. The test
        ' then reads file & ".xls", so it expects the export to add that extension itself.
        Dim file = NewFile("rates")
        Using f As New PageEditorForm2
            f.Show()
            ChoosingFile(file, Sub() f._exportMenuItem.PerformClick())
        End Using
        Assert.Contains("2024-05-06", SheetCells(file & ".xls"))
        ' The exported file is removed so that later runs start without it.
        IO.File.Delete(file & ".xls")
    End Sub

    ' ---- PivotReportForm: the hidden and shown orders ----

    <Fact>
    Public Sub PivotReportFormShowsTheChangesOfTheChosenDates()
        ' Only rows of Kind dellevery whose Date falls in the range are expected. For March that
        ' is T1 and T2: T3 is in April, and T4 has another Kind.
        Exec("DELETE FROM OrderHistoryChange; INSERT INTO OrderHistoryChange (oName, TrackingCode, WayName, LastStateId, WayId, oId, LastStateName, Date, Kind) VALUES " &
            "('A', 'T1', 'North', 2, 1, 10, 'Hidden', '2024-03-05', 'dellevery'), ('B', 'T2', 'North', 3, 1, 11, 'Shown', '2024-03-20', 'dellevery'), " &
            "('C', 'T3', 'South', 2, 2, 12, 'Hidden', '2024-04-02', 'dellevery'), ('D', 'T4', 'South', 2, 2, 13, 'Hidden', '2024-03-06', 'other')")
        ' The form takes its first range from AppSettings.FromDate and ToDate when it is shown.
        AppSettings.FromDate = #3/1/2024#
        AppSettings.ToDate = #3/31/2024#
        Using f As New PivotReportForm
            f.Show()
            Dim rows = DirectCast(f.pgc.DataSource, DataSet).Tables("StockOut_Data").Rows
            ' The codes are sorted before comparing, so the order the pivot returns rows in does
            ' not matter.
            Assert.Equal({"T1", "T2"}, rows.Cast(Of DataRow).Select(Function(r) CStr(r("TrackingCode"))).OrderBy(Function(t) t).ToArray())
            ' Both March rows are on North, so rows(0) is North whichever of them comes first.
            Assert.Equal("North", rows(0)("WayName"))
            ' Moving the end date to 4/30 and searching again adds T3 (2024-04-02). T4 is still
            ' excluded by its Kind, which gives 3 rows.
            f.DateTimePicker1.Value = #4/30/2024#
            f.btn_search.PerformClick()
            rows = DirectCast(f.pgc.DataSource, DataSet).Tables("StockOut_Data").Rows
            Assert.Equal(3, rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub PivotReportFormExportsThePivot()
        Exec("DELETE FROM OrderHistoryChange; INSERT INTO OrderHistoryChange (oName, TrackingCode, WayName, LastStateId, WayId, oId, LastStateName, Date, Kind) VALUES " &
            "('A', 'T1', 'North', 2, 1, 10, 'Hidden', '2024-03-05', 'dellevery')")
        AppSettings.FromDate = #3/1/2024#
        AppSettings.ToDate = #3/31/2024#
        ' Unlike the rate export, this path already ends in .xlsx when it is chosen, and the same
        ' path is read back and deleted.
        Dim file = NewFile("pivot") & ".xlsx"
        Using f As New PivotReportForm
            f.Show()
            ChoosingFile(file, Sub() f.btn_excel_dung_so.PerformClick())
        End Using
        ' Hidden is the LastStateName of the only seeded row, so it should appear among the
        ' sheet's cells.
        Assert.Contains("Hidden", SheetCells(file))
        IO.File.Delete(file)
    End Sub

    ' ---- MainForm2: the equipment of a machine or train ----

    <Fact>
    Public Sub MainForm2ListsAndDeletesTheEquipmentOfTheCaller()
        ' The equipment is deleted before the tariffs, and one tariff is inserted. Its key is read
        ' back because it is generated by the table.
        Exec("DELETE FROM asbob_ruyhatlari; DELETE FROM stanok_tarif; INSERT INTO stanok_tarif (stanok_nomi) VALUES ('T1')")
        Dim tariff = CInt(Query("SELECT stanokTarif_id FROM stanok_tarif").Rows(0)(0))
        ' The list holds the caller's rows whose flag is the table's row count (3 here).
        Exec("INSERT INTO asbob_ruyhatlari (asbob_nomi, flag, asbob_prise, stanokTarif_id, asbob_idFK, isDeleted) VALUES " &
            "('Kran', 3, 100, " & tariff & ", 7, 'no'), ('Nasos', 3, 50, 0, 8, 'no'), ('Tros', 3, 70, " & tariff & ", 9, 'no')")
        ' With FormName_flag set to MaterialFrm, the form is expected to take its key from
        ' AltLabelSet.KeyLabel and its header from HeaderTextBox. Of the seeded rows, only Kran
        ' has asbob_idFK 7.
        AppSettings.FormName_flag = "MaterialFrm"
        My.Forms.AltLabelSet.KeyLabel.Text = "7"
        My.Forms.AltLabelSet.HeaderTextBox.Text = "Vagon 7"
        Using f As New MainForm2
            f.Show()
            Assert.Equal("Vagon 7", f._codeTextBox.Text)
            ' Nasos and Tros belong to other keys (8 and 9), so the list holds one row.
            Assert.Equal(1, f._gridView.RowCount)
            Assert.Equal("Kran", f._gridView.GetRowCellValue(0, "asbob_nomi"))
            ' Delete marks the equipment deleted and closes the form; the tariff stays while Tros uses it.
            f._gridView.FocusedRowHandle = 0
            ' The Delete key is raised on the grid's inner control, and the confirmation is
            ' answered Yes.
            Answering(DialogResult.Yes, Sub() Raise(f._gridControl.Controls(0), "OnKeyDown", New KeyEventArgs(Keys.Delete)))
            ' Kran is marked isDeleted 'yes' rather than removed. ORDER BY asbob_id keeps the
            ' insertion order Kran, Nasos, Tros.
            Assert.Equal({"Kran yes", "Nasos no", "Tros no"}, Query("SELECT asbob_nomi, isDeleted FROM asbob_ruyhatlari ORDER BY asbob_id").Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)).ToArray())
            ' The tariff survives because Tros, still 'no', uses the same tariff.
            Assert.Equal(1, Query("SELECT stanokTarif_id FROM stanok_tarif").Rows.Count)
            Assert.False(f.Visible)
        End Using
        ' Deleting the tariff's last equipment removes the tariff.
        My.Forms.AltLabelSet.KeyLabel.Text = "9"
        Using f As New MainForm2
            f.Show()
            f._gridView.FocusedRowHandle = 0
            Answering(DialogResult.Yes, Sub() Raise(f._gridControl.Controls(0), "OnKeyDown", New KeyEventArgs(Keys.Delete)))
            Assert.Equal(0, Query("SELECT stanokTarif_id FROM stanok_tarif").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub MainForm2ListsTheEquipmentOfTheTariffChosenOnTheMachineScreen()
        ' Two equipment rows with flag 2 match the table's two rows, the same rule the previous
        ' test notes for 3.
        Exec("DELETE FROM asbob_ruyhatlari; DELETE FROM stanok_tarif; INSERT INTO stanok_tarif (stanok_nomi) VALUES ('T1'), ('T2')")
        Dim tariffs = Query("SELECT stanokTarif_id FROM stanok_tarif ORDER BY stanok_nomi")
        Exec("INSERT INTO asbob_ruyhatlari (asbob_nomi, flag, asbob_prise, stanokTarif_id, asbob_idFK, isDeleted) VALUES " &
            "('Kran', 2, 100, " & tariffs.Rows(0)(0) & ", 0, 'no'), ('Nasos', 2, 50, " & tariffs.Rows(1)(0) & ", 0, 'no')")
        AppSettings.FormName_flag = "StanokFrm"
        My.Forms.StanokFrm.Stanoklar_Header.Text = "Stanok 2"
        My.Forms.StanokFrm.StanokGrid.DataSource = tariffs
        ' Handle 1 is T2, because the rows are ordered by stanok_nomi. With StanokFrm as the
        ' caller, only T2's Nasos is expected.
        My.Forms.StanokFrm.GridView1.FocusedRowHandle = 1
        Using f As New MainForm2
            f.Show()
            Assert.Equal("Stanok 2", f._codeTextBox.Text)
            Assert.Equal(1, f._gridView.RowCount)
            Assert.Equal("Nasos", f._gridView.GetRowCellValue(0, "asbob_nomi"))
        End Using
    End Sub

    ' ---- PageEditorForm: a carrier's payment ----

    Private Sub CarrierSetUp()
        ' An empty FormMode and BranchId "1" are set for each carrier test, because AppSettings is
        ' static and keeps values between tests.
        AppSettings.BranchId = "1"
        AppSettings.FormMode = ""
        ' Orders 1 and 2 belong to customer C1 and have remainders 300 and 200. Order 3 belongs to
        ' C2, so C1's grid should list two orders totalling 300 + 200 = 500.
        Exec("DELETE FROM tb_o_h; DELETE FROM tb_t_carrier; DELETE FROM tb_t_carrier_detail; DELETE FROM tb_t_d_order; " &
            "INSERT INTO tb_o_h (id_header, id_header_order, o_date, route, tr_total, tax, payment, o_payment_rem, reff_no, m_cus_id) VALUES " &
            "(1, 1, '2024-06-01', 'A-B', 500, 0, 200, 300, 1, 'C1'), (2, 2, '2024-06-02', 'B-C', 400, 0, 200, 200, 1, 'C1'), (3, 3, '2024-06-03', 'C-D', 100, 0, 0, 100, 1, 'C2'); " &
            "INSERT INTO tb_t_carrier (id_header_carrier, m_cus_id) VALUES (10, 'C1'); INSERT INTO tb_t_d_order (id_o_h) VALUES (1), (2)")
        ' The form is expected to read the carrier (C1) and the header id (10) from
        ' CarrierPaymentForm.
        My.Forms.CarrierPaymentForm.CarrierLookup.EditValue = "C1"
        My.Forms.CarrierPaymentForm.HeaderIdText.Text = "10"
    End Sub

    ' Types an amount into a row's Received cell and ends the edit, as the user would.
    Private Shared Sub Receive(f As PageEditorForm, row As Integer, amount As String)
        ' The current cell is set first so that the edit belongs to that row. Setting Value in
        ' code does not end an edit, so OnCellEndEdit is raised by hand to run the form's check.
        Dim cell = f.PageGrid.Rows(row).Cells("Received")
        f.PageGrid.CurrentCell = cell
        cell.Value = amount
        Raise(f.PageGrid, "OnCellEndEdit", New DataGridViewCellEventArgs(cell.ColumnIndex, row))
    End Sub

    <Fact>
    Public Sub PageEditorFormPaysTheChosenOrdersOfACarrier()
        CarrierSetUp()
        ' With 1000 available, the funds check does not block the 250 paid below.
        My.Forms.CarrierPaymentForm.AvailableText.Text = "1000"
        Using f As New PageEditorForm
            f.Show()
            Assert.Equal(2, f.PageGrid.Rows.Count)
            Assert.Equal("500", f.TotalLabel.Text)
            ' An amount above the order's remainder is refused; one within it counts.
            Answering(DialogResult.OK, Sub() Receive(f, 1, "300"))
            Assert.Equal("Amount Invalid", f.PageGrid.Rows(1).Cells("Received").Value)
            Receive(f, 0, "250")
            Assert.Equal("250", f.SelectedTotalLabel.Text)
            ' The order's delivery line is ticked for payment; the other's tick is undone, as it has no amount.
            f.DevGridView.FocusedRowHandle = RowOf(f.DevGridView, "id_header", "1")
            f.DevGridView.SetRowCellValue(f.DevGridView.FocusedRowHandle, "Chooes", True)
            f.DevGridView.FocusedRowHandle = RowOf(f.DevGridView, "id_header", "2")
            f.DevGridView.SetRowCellValue(f.DevGridView.FocusedRowHandle, "Chooes", True)
            ' Order 2's Received cell holds no valid amount, so ticking its delivery line is
            ' expected to be undone at once.
            Assert.False(CBool(f.DevGridView.GetRowCellValue(f.DevGridView.FocusedRowHandle, "Chooes")))
            Answering(DialogResult.OK, Sub() f.PayButton.PerformClick())
        End Using
        ' The payment header for carrier 10 records only the accepted 250.
        Assert.Equal(250.0, CDbl(Query("SELECT amt_pay FROM tb_t_carrier WHERE id_header_carrier = 10").Rows(0)(0)))
        Dim line = Query("SELECT id_o_h, payment_carrier FROM tb_t_carrier_detail").Rows
        ' Only order 1 had an amount, so exactly one detail line is written.
        Assert.Equal(1, line.Count)
        Assert.Equal(1, CInt(line(0)("id_o_h")))
        Assert.Equal(250.0, CDbl(line(0)("payment_carrier")))
        Dim orders = Query("SELECT id_o_h, flag_pay_out, amt_pay, avail FROM tb_t_d_order ORDER BY id_o_h").Rows
        ' The paid order gets flag_pay_out 3 and avail 0, while the unpaid order 2 keeps avail 1.
        Assert.Equal(3, CInt(orders(0)("flag_pay_out")))
        Assert.Equal(0, CInt(orders(0)("avail")))
        Assert.Equal(1, CInt(orders(1)("avail")))
        ' The history lists the payment; Delete removes it.
        Using f As New PageEditorForm
            f.Show()
            f.MainTabs.SelectedTab = f.HistoryTab
            ' The history lists nothing until LoadDetailButton is pressed on the History tab.
            f.LoadDetailButton.PerformClick()
            Assert.Equal(1, f.DetailGrid.Rows.Count)
            Assert.Equal("250", CStr(f.DetailGrid.Rows(0).Cells("payment_carrier").Value))
            f.DetailGrid.CurrentCell = f.DetailGrid.Rows(0).Cells("id_payment")
            ' Delete needs a current cell in the detail grid. Answered Yes, it must remove the
            ' detail row from the database.
            Answering(DialogResult.Yes, Sub() Raise(f.DetailGrid, "OnKeyDown", New KeyEventArgs(Keys.Delete)))
            Assert.Equal(0, Query("SELECT id_payment FROM tb_t_carrier_detail").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub PageEditorFormRefusesAPaymentAboveTheFundsAvailable()
        CarrierSetUp()
        ' Only 100 is available, which is below the 250 typed, so Pay must be refused with a
        ' message and no detail line written.
        My.Forms.CarrierPaymentForm.AvailableText.Text = "100"
        Using f As New PageEditorForm
            f.Show()
            Receive(f, 0, "250")
            Answering(DialogResult.OK, Sub() f.PayButton.PerformClick())
            Assert.Equal(0, Query("SELECT id_payment FROM tb_t_carrier_detail").Rows.Count)
        End Using
    End Sub

    ' ---- RecordEditForm: the tractor units ----

    Private Sub TractorSetUp()
        ' Three rights are granted, and TableConfig is given a single table with one TenBang row
        ' naming ct_btxk_thung, the table that holds each unit's value.
        Grant("SDXK") : Grant("MTXKA") : Grant("MTXKE")
        AppSettings.BranchId = "1"
        AppSettings.CheckMode = "1"
        AppSettings.DefaultFilter = ""
        AppSettings.TableConfig = New DataSet
        AppSettings.TableConfig.Tables.Add().Columns.Add("TenBang")
        AppSettings.TableConfig.Tables(0).Rows.Add("ct_btxk_thung")
        FirstRole()
        ' One ct_loaitoathuoc row is inserted so that the form's lists have an entry to choose.
        Exec("DELETE FROM ct_btxk; DELETE FROM ct_btxk_thung; DELETE FROM ct_dangkybaoduongxe; DELETE FROM ct_loaitoathuoc; INSERT INTO ct_loaitoathuoc (ct_hangsanxuat) VALUES ('Hino')")
    End Sub

    <Fact>
    Public Sub RecordEditFormAddsEditsAndDeletesATractor()
        TractorSetUp()
        Using f As New RecordEditForm
            f.Show()
            f._addButton.PerformClick()
            ' With ct_btxk empty, Add is expected to propose the first code, TX00001.
            Assert.Equal("TX00001", f._codeTextBox.Text)
            f._nameTextBox.Text = "51C-12345"
            f._noteTextBox.Text = "2"
            f._amountTextBox.Text = "1500"
            f._typeComboBox.SelectedIndex = 0
            f._saveButton.PerformClick()
            ' STT starts at 1. MaXe is kept because ct_btxk_thung rows are keyed by it.
            Dim unit = Query("SELECT MaXe, STT, SoXe, SoLuong FROM ct_btxk WHERE MaTX = 'TX00001'").Rows(0)
            Assert.Equal(1, CInt(unit("STT")))
            Assert.Equal("51C-12345", unit("SoXe"))
            ' The amount is stored apart from the unit, in ct_btxk_thung under ID = MaXe.
            Assert.Equal(1500.0, CDbl(Query("SELECT GiaTri FROM ct_btxk_thung WHERE ID = " & unit("MaXe")).Rows(0)(0)))
            ' A click loads the unit with its side value; an edit saves the new plate and value.
            f._gridView.FocusedRowHandle = RowOf(f._gridView, "MaTX", "TX00001")
            Raise(f._dataGrid.Controls(0), "OnClick", EventArgs.Empty)
            Assert.Equal("1500", f._amountTextBox.Text)
            ' Type index 0 chosen before the save is expected to show as Lạnh when the unit is
            ' loaded.
            Assert.Equal("Lạnh", f._typeComboBox.Text)
            f._editButton.PerformClick()
            f._nameTextBox.Text = "51C-99999"
            f._amountTextBox.Text = "1600"
            f._saveButton.PerformClick()
            Assert.Equal("51C-99999", Query("SELECT SoXe FROM ct_btxk WHERE MaXe = " & unit("MaXe")).Rows(0)(0))
            ' The edit must update the existing value row, not add one, so exactly one row keeps
            ' that ID.
            Assert.Equal(1, Query("SELECT ID FROM ct_btxk_thung WHERE ID = " & unit("MaXe")).Rows.Count)
            ' A unit under maintenance is not deleted; a free one is.
            Exec("INSERT INTO ct_dangkybaoduongxe (MaXe_Dki) VALUES (" & unit("MaXe") & ")")
            f._gridView.FocusedRowHandle = RowOf(f._gridView, "MaTX", "TX00001")
            Raise(f._dataGrid.Controls(0), "OnClick", EventArgs.Empty)
            ' While a maintenance entry names the unit, Delete shows a message, closed with OK,
            ' and the unit stays.
            Answering(DialogResult.OK, Sub() f._deleteButton.PerformClick())
            Assert.Equal(1, Query("SELECT MaXe FROM ct_btxk WHERE MaXe = " & unit("MaXe")).Rows.Count)
            Exec("DELETE FROM ct_dangkybaoduongxe")
            ' Once the maintenance entry is gone, the same Delete asks for confirmation, and Yes
            ' removes the unit.
            Answering(DialogResult.Yes, Sub() f._deleteButton.PerformClick())
            Assert.Equal(0, Query("SELECT MaXe FROM ct_btxk WHERE MaXe = " & unit("MaXe")).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub RecordEditFormListsTheDefaultCodesAndSearchesAllOrTheAdminsBranch()
        TractorSetUp()
        ' Two units are seeded with ID_TT 1 and 2.
        Exec("INSERT INTO ct_btxk (STT, MaTX, SoXe, SoNamSD, ID_TT) VALUES (1, 'TX00001', '51C-1', 1, 1), (2, 'TX00002', '51C-2', 1, 2)")
        AppSettings.DefaultFilter = "TX00002"
        AppSettings.UserName = "u1"
        Using f As New RecordEditForm
            f.Show()
            ' DefaultFilter TX00002 limits the first listing to one unit.
            Assert.Equal(1, f._gridView.RowCount)
            f._searchButton.PerformClick()
            Assert.Equal(2, f._gridView.RowCount)
            ' The user Admin lists his branch's units only.
            AppSettings.UserName = "Admin"
            f._searchButton.PerformClick()
            ' Only 51C-1 is expected for Admin; it is the unit seeded with ID_TT 1, the value
            ' BranchId was set to.
            Assert.Equal("51C-1", f._gridView.GetRowCellValue(0, "SoXe"))
            Assert.Equal(1, f._gridView.RowCount)
        End Using
        ' UserName is reset because AppSettings keeps it for the tests that follow.
        AppSettings.UserName = ""
    End Sub

    <Fact>
    Public Sub RecordEditFormRefusesACodeTheBranchHas()
        TractorSetUp()
        ' TX00001 already exists with ID_TT 1, so typing the same code over the proposed one must
        ' be refused.
        Exec("INSERT INTO ct_btxk (STT, MaTX, SoXe, ID_TT) VALUES (1, 'TX00001', '51C-1', 1)")
        Using f As New RecordEditForm
            f.Show()
            f._addButton.PerformClick()
            f._codeTextBox.Text = "TX00001"
            f._nameTextBox.Text = "51C-12345"
            Answering(DialogResult.OK, Sub() f._saveButton.PerformClick())
            Assert.Equal(1, Query("SELECT MaXe FROM ct_btxk").Rows.Count)
        End Using
    End Sub

    ' ---- ProductMaintenanceForm: the incoming containers ----

    Private Sub ContainerSetUp()
        ' The two sizes and the one goods row feed the form's combos. DefaultFilter LO-000 is the
        ' prefix that the first code, LO-00000, builds on.
        Grant("B_Barn") : Grant("Master_Van")
        AppSettings.BranchNo = "1"
        AppSettings.bwbn = ""
        AppSettings.DefaultFilter = "LO-000"
        Exec("DELETE FROM tub_cntr; DELETE FROM tub_ctr; DELETE FROM tub_brg; INSERT INTO tub_ctr VALUES ('C20', '20 FT'), ('C40', '40 FT'); INSERT INTO tub_brg VALUES ('B1', 'Beras')")
    End Sub

    <Fact>
    Public Sub ProductMaintenanceFormAddsEditsAndDeletesAContainer()
        ContainerSetUp()
        Using f As New ProductMaintenanceForm
            f.Show()
            f._addButton.PerformClick()
            Assert.Equal("LO-00000", f._codeTextBox.Text)
            f._nameTextBox.Text = "Budi"
            ' Index 1 of the group combo is expected to store 40 FT, the second size, and index 0
            ' of the category combo to store Beras.
            f._groupComboBox.SelectedIndex = 1
            f._categoryComboBox.SelectedIndex = 0
            f._typeComboBox.SelectedIndex = 0
            f._unitTextBox.Text = "3"
            f._remarksTextBox.Text = "Priok"
            f._saveButton.PerformClick()
            Dim box = Query("SELECT id, nm_supir, nm_ctr, nm_brg, ukuran, jumlah_ctr, kawasan, kd_cbg FROM tub_cntr WHERE No_LO = 'LO-00000'").Rows(0)
            Assert.Equal("Budi", box("nm_supir"))
            Assert.Equal("40 FT", box("nm_ctr"))
            Assert.Equal("Beras", box("nm_brg"))
            Assert.Equal(3.0, CDbl(box("jumlah_ctr")))
            Assert.Equal("Priok", box("kawasan"))
            ' The list shows it; a click loads it, and an edit saves the new driver.
            f._gridView.FocusedRowHandle = RowOf(f._gridView, "No_LO", "LO-00000")
            Raise(f._gridControl.Controls(0), "OnClick", EventArgs.Empty)
            Assert.Equal("Budi", f._nameTextBox.Text)
            f._editButton.PerformClick()
            f._nameTextBox.Text = "Andi"
            f._saveButton.PerformClick()
            Assert.Equal("Andi", Query("SELECT nm_supir FROM tub_cntr WHERE id = " & box("id")).Rows(0)(0))
            ' Show all lists every container.
            f._showAllButton.PerformClick()
            ' Show all lists every container; only one exists here.
            Assert.Equal(1, f._gridView.RowCount)
            f._gridView.FocusedRowHandle = RowOf(f._gridView, "No_LO", "LO-00000")
            Raise(f._gridControl.Controls(0), "OnClick", EventArgs.Empty)
            Answering(DialogResult.Yes, Sub() f._deleteButton.PerformClick())
            ' With the container deleted, tub_cntr is left empty.
            Assert.Equal(0, Query("SELECT id FROM tub_cntr").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ProductMaintenanceFormRefusesARepeatedCode()
        ContainerSetUp()
        ' A container with code LO-00000 already exists, so the add below must be refused.
        Exec("INSERT INTO tub_cntr (No_LO, nm_supir, kd_cbg) VALUES ('LO-00000', 'Budi', 1)")
        Using f As New ProductMaintenanceForm
            f.Show()
            f._addButton.PerformClick()
            f._codeTextBox.Text = "LO-00000"
            f._nameTextBox.Text = "Andi"
            f._groupComboBox.SelectedIndex = 0
            f._categoryComboBox.SelectedIndex = 0
            f._typeComboBox.SelectedIndex = 0
            Answering(DialogResult.OK, Sub() f._saveButton.PerformClick())
            Assert.Equal(1, Query("SELECT id FROM tub_cntr").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ProductMaintenanceFormNarrowsAListToTheTypedTextWithF5()
        ContainerSetUp()
        Using f As New ProductMaintenanceForm
            f.Show()
            f._addButton.PerformClick()
            f._typeComboBox.Text = "40"
            ' With 40 typed, F5 is expected to reduce the items to those that match. Of 20 FT and
            ' 40 FT, only 40 FT remains and becomes the text.
            Raise(f._typeComboBox, "OnKeyDown", New KeyEventArgs(Keys.F5))
            Assert.Equal(1, f._typeComboBox.Items.Count)
            Assert.Equal("40 FT", f._typeComboBox.Text)
        End Using
    End Sub

    ' ---- PageExportForm: the cars' delivery invoices ----

    <Fact>
    Public Sub PageExportFormListsTheInvoicesOfTheTickedCars()
        ' Each car has one invoice: F1 for B 1 at 100, F2 for B 2 at 200 and F3 for B 3 at 300.
        Exec("DELETE FROM Tb_Mobil; DELETE FROM Tb_FKirim; INSERT INTO Tb_Mobil VALUES ('B 1', 'Truk A'), ('B 2', 'Truk B'), ('B 3', 'Truk C'); " &
            "INSERT INTO Tb_FKirim (Faktur, NoPol, Kirim, Harga, Mobil) VALUES ('F1', 'B 1', '2024-05-01', 100, 'Truk A'), ('F2', 'B 2', '2024-05-02', 200, 'Truk B'), ('F3', 'B 3', '2024-05-03', 300, 'Truk C')")
        AppSettings.CarData = New DataSet
        AppSettings.CarData.Tables.Add().Columns.AddRange({New DataColumn("NoPol"), New DataColumn("Mobil")})
        AppSettings.CarData.Tables(0).Rows.Add("B 1", "Truk A")
        FirstRole()
        Using f As New PageExportForm
            f.Show()
            Assert.Equal(3, f.DtGridView1.Rows.Count)
            ' All three cars are expected to be ticked at first. Unticking only the third leaves
            ' F1 and F2 after cmproses1.
            f.DtGridView1.Rows(2).Cells("chxb2").Value = False
            f.cmproses1.PerformClick()
            Dim invoices = Enumerable.Range(0, f.DtGridView2.Rows.Count).Select(Function(x) CStr(f.DtGridView2.Rows(x).Cells("chmf").Value)).ToArray()
            Assert.Equal({"F1", "F2"}, invoices)
            ' The second invoice row is F2, whose Harga is 200.
            Assert.Equal("200", CStr(f.DtGridView2.Rows(1).Cells("chkol1").Value))
        End Using
    End Sub

    ' ---- ProductEntryForm: the customers ----

    Private Sub CustomerSetUp()
        ' Tambah and edit are granted, and the defaults Bandung and Jalan are set for the Add step
        ' to prefill.
        Grant("Tambah") : Grant("edit")
        AppSettings.UserType = ""
        AppSettings.BranchId = "1"
        AppSettings.DefaultFilter = ""
        AppSettings.OpenedFromLookup = False
        AppSettings.DefaultLevelOne = "Bandung"
        AppSettings.DefaultLevelTwo = "Jalan"
        ' MsBarang is cleared together with TrJual and TrBeli. Both cities belong to Jawa Barat,
        ' the second ListProvinsi row.
        Exec("DELETE FROM MsBarang; DELETE FROM TrJual; DELETE FROM TrBeli; DELETE FROM ListProvinsi; DELETE FROM ListKota; DELETE FROM listjenisjalan; " &
            "INSERT INTO ListProvinsi VALUES (1, 'Banten'), (2, 'Jawa Barat'); INSERT INTO ListKota VALUES ('Bandung', 'Jawa Barat'), ('Bogor', 'Jawa Barat'); " &
            "INSERT INTO listjenisjalan VALUES ('Jalan', 'Jalan Kota', 'Jawa Barat')")
    End Sub

    <Fact>
    Public Sub ProductEntryFormAddsEditsAndDeletesACustomer()
        CustomerSetUp()
        Using f As New ProductEntryForm
            f.Show()
            f.AddButton.PerformClick()
            ' Add prefills LevelOne from DefaultLevelOne and sets status 1, which is saved as
            ' JenisStatus 1.
            Assert.Equal("Bandung", f.LevelOneCombo.Text)
            Assert.Equal("1", f.StatusCombo.Text)
            f.CodeBox.Text = "P001"
            f.NameBox.Text = "Toko A"
            ' Group index 1 is expected to save as Jawa Barat, the second province.
            f.GroupCombo.SelectedIndex = 1
            f.LevelOneCombo.SelectedIndex = 0
            f.LevelTwoCombo.SelectedIndex = 0
            ' TaxIdBox takes ten digits here; the last test shows that five digits are refused.
            f.TaxIdBox.Text = "0812345678"
            f.SaveButton.PerformClick()
            Dim customer = Query("SELECT Id, Nama, Grup, Kota, JenisJalan, NPWP, JenisStatus, IdCabang FROM MsBarang WHERE Kode = 'P001'").Rows(0)
            Assert.Equal("Jawa Barat", customer("Grup"))
            Assert.Equal("Bandung", customer("Kota"))
            Assert.Equal("0812345678", customer("NPWP"))
            Assert.Equal("1", customer("JenisStatus"))
            ' A click loads the customer, status included; an edit saves the new name and keeps it.
            f.GridView1.FocusedRowHandle = RowOf(f.GridView1, "Kode", "P001")
            Raise(f.DataGrid.Controls(0), "OnClick", EventArgs.Empty)
            Assert.Equal("Toko A", f.NameBox.Text)
            ' Without the edit right a double click opens no edit, as the Edit button opens none.
            Exec("UPDATE UserRights SET CanEdit = 0 WHERE UserId = @p0 AND RightCode = N'edit'", AppSettings.UserId)
            ' With CanEdit turned off, the double click must show only this one message, and
            ' SaveButton must stay disabled.
            Assert.Equal({"Akun anda tidak diijinkan untuk mengakses menu ini"}, Answering(DialogResult.OK, Sub() Raise(f.DataGrid.Controls(0), "OnDoubleClick", EventArgs.Empty)))
            Assert.False(f.SaveButton.Enabled)
            Grant("edit")
            f.EditButton.PerformClick()
            f.NameBox.Text = "Toko B"
            ' The combos are chosen again before the save, and the test expects JenisStatus to
            ' stay 1 after the edit.
            f.LevelOneCombo.SelectedIndex = 0
            f.LevelTwoCombo.SelectedIndex = 0
            f.SaveButton.PerformClick()
            Dim edited = Query("SELECT Nama, JenisStatus FROM MsBarang WHERE Id = " & customer("Id")).Rows(0)
            Assert.Equal("Toko B", edited("Nama"))
            Assert.Equal("1", edited("JenisStatus"))
            ' A customer with a posted sale stays; without it, it is deleted.
            Exec("INSERT INTO TrJual (IdBarang, StaRecord) VALUES (" & customer("Id") & ", 1)")
            f.GridView1.FocusedRowHandle = RowOf(f.GridView1, "Kode", "P001")
            Raise(f.DataGrid.Controls(0), "OnClick", EventArgs.Empty)
            Answering(DialogResult.OK, Sub() f.UpdateButton.PerformClick())
            Assert.Equal(1, Query("SELECT Id FROM MsBarang").Rows.Count)
            Exec("DELETE FROM TrJual")
            ' With no sale left, UpdateButton asks for confirmation, and Yes removes the customer.
            Answering(DialogResult.Yes, Sub() f.UpdateButton.PerformClick())
            Assert.Equal(0, Query("SELECT Id FROM MsBarang").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ProductEntryFormExportsItsCustomers()
        CustomerSetUp()
        ' The customer is inserted directly with IdCabang 1, the value BranchId was set to, so the
        ' exported sheet is expected to contain Toko Z.
        Exec("INSERT INTO MsBarang (Kode, Nama, IdCabang) VALUES ('P009', 'Toko Z', 1)")
        Dim file = NewFile("customers") & ".xlsx"
        Using f As New ProductEntryForm
            f.Show()
            ChoosingFile(file, Sub() f.ExportMenuItem.PerformClick())
        End Using
        Assert.Contains("Toko Z", SheetCells(file))
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub ProductEntryFormRefusesAPhoneNumberThatIsNotTenDigits()
        CustomerSetUp()
        Using f As New ProductEntryForm
            f.Show()
            f.AddButton.PerformClick()
            f.CodeBox.Text = "P002"
            ' Only a code and a five-digit number are entered. The test expects a message, closed
            ' with OK, and no customer row.
            f.TaxIdBox.Text = "08123"
            Answering(DialogResult.OK, Sub() f.SaveButton.PerformClick())
            Assert.Equal(0, Query("SELECT Id FROM MsBarang").Rows.Count)
        End Using
    End Sub
End Class

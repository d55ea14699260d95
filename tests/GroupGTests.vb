' Screens against the SQL Server stand-in (db/G_group.sql): each is opened as the program
' opens it, its input entered and its button pressed, and the result read back from the screen or
' the database.
<Collection("Database")>
Public Class GroupGTests

    ' The trip sheets of department 2 for March, listed for the truck plate "1234".
    Private Shared Function SearchTripSheets() As ReportForm14
        ' Every table the search reads is emptied, so the single row found is the one seeded here.
        For Each table In {"tora_eksternal", "sj", "vendor", "truck_external", "bayar_tora"}
            Exec("DELETE FROM " & table)
        Next
        Exec("INSERT INTO vendor (vendor_id, vendor_nama) VALUES (1, N'PT Angkut')")
        ' The search text 1234 is part of truck 5's number, B 1234 XY.
        Exec("INSERT INTO truck_external (truck_id, truck_nomor) VALUES (5, N'B 1234 XY')")
        Exec("INSERT INTO sj (id_sj, sj, tgl) VALUES (9, 77, @p0)", #3/2/2024#)
        ' Sheet 1 belongs to department 2, is dated 3/3/2024, has flaghapus 0 and has a grandtotal
        ' of 1500. Its id_do 9 matches the row inserted above with number 77.
        Exec("INSERT INTO tora_eksternal (id_tora, no_tora, id_rit, tgl_tora, id_vendor, id_do, id_truck, dept_id, id_dept, keterangan, pokok, cash_advance, meal, labour, grandtotal, keamanan, air, flaghapus) " &
             "VALUES (1, 100, 3, @p0, 1, 9, 5, 2, 2, N'Tanjung Priok', 1000, 200, 50, 0, 1500, 0, 0, 0)", #3/3/2024#)
        ' Sheet 2 carries flaghapus 1 and sheet 3 department 4, so only sheet 1 is expected in the
        ' list.
        Exec("INSERT INTO tora_eksternal (id_tora, no_tora, tgl_tora, id_truck, id_dept, grandtotal, flaghapus) VALUES (2, 101, @p0, 5, 2, 900, 1)", #3/3/2024#)
        Exec("INSERT INTO tora_eksternal (id_tora, no_tora, tgl_tora, id_truck, id_dept, grandtotal, flaghapus) VALUES (3, 102, @p0, 5, 4, 700, 0)", #3/3/2024#)
        ' Two payments on sheet 1 make 400 + 200 = 600 paid, leaving 1500 − 600 = 900.
        Exec("INSERT INTO bayar_tora (id_tora, jumlah) VALUES (1, 400)")
        Exec("INSERT INTO bayar_tora (id_tora, jumlah) VALUES (1, 200)")
        AppSettings.DepartmentId = "2"

        Dim screen = Open(New ReportForm14)
        screen._fromDatePicker.Value = #3/1/2024#
        screen._toDatePicker.Value = #3/31/2024#
        screen._nameBox.Text = "1234"
        ' The screen is returned with the search already run; callers close it.
        screen._searchButton.PerformClick()
        Return screen
    End Function

    <Fact>
    Public Sub ReportForm14_ListsTheTripSheetsOfTheDepartmentWithWhatIsLeftToPay()
        Dim screen = SearchTripSheets()
        Assert.Equal(1, screen._reportView.RowCount)
        Assert.Equal("PT Angkut", screen._reportView.GetRowCellValue(0, "vendor_nama"))
        Assert.Equal("77", screen._reportView.GetRowCellValue(0, "sj_nomor"))
        Assert.Equal(600D, CDec(screen._reportView.GetRowCellValue(0, "terbayar")))
        Assert.Equal(900D, CDec(screen._reportView.GetRowCellValue(0, "sisa")))

        ' A delivery-note number that no sheet carries leaves the list empty.
        screen._secondCodeBox.Text = "78"
        screen._searchButton.PerformClick()
        ' The delivery-note box narrows the same search, so no sheet matches.
        Assert.Equal(0, screen._reportView.RowCount)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ReportForm14_ExportsTheListToTheWorkbookTheUserNames()
        Dim screen = SearchTripSheets()
        ' The name has no extension: the button's file is read as file & .xls and the menu's as
        ' file & .xlsx, and both are deleted.
        Dim file = NewFile("tora")
        ChoosingFile(file, Sub() screen._exportButton.PerformClick())
        Dim cells = SheetCells(file & ".xls")
        Assert.Contains("PT Angkut", cells)
        ' 900 is the amount left to pay on sheet 1.
        Assert.Contains("900", cells)

        ' The grid's menu exports it too, as a workbook of the new kind.
        ChoosingFile(file, Sub() screen._exportMenuItem.PerformClick())
        Assert.Contains("PT Angkut", SheetCells(file & ".xlsx"))
        IO.File.Delete(file & ".xls")
        IO.File.Delete(file & ".xlsx")
        screen.Close()
    End Sub

    <Fact>
    Public Sub ReportForm23_ShowsTheAttendanceOfTheChosenEmployeeWithItsDeductions()
        Exec("DELETE FROM TBL_EMP")
        Exec("DELETE FROM AllFULLTABLEDATA")
        ' Two employees of company 1; the screen is asked first for employee 7, then for employee
        ' 8 through the lookup.
        Exec("INSERT INTO TBL_EMP (EMP_ID, EMP_NAME, COM_ID, Loginname) VALUES (7, N'Ali', 1, N'ali')")
        Exec("INSERT INTO TBL_EMP (EMP_ID, EMP_NAME, COM_ID, Loginname) VALUES (8, N'Omar', 1, N'omar')")
        For Each day In {#4/1/2024#, #4/2/2024#, #4/3/2024#}
            ' ID is bound to @p2, the day number as text (1, 2, 3). The status is E01 on 4/2 and P
            ' on the other days, each with 15 late minutes.
            Exec("INSERT INTO AllFULLTABLEDATA (ID, COM_ID, EMP_ID, EMP_NAME, DATEM, SHIFT_NAME, ATTEND_STATS, MINUTS_FIRE) VALUES (@p2, 1, 7, N'Ali', @p0, N'Morning', @p1, 15)", day, If(day = #4/2/2024#, "E01", "P"), CStr(day.Day))
        Next
        ' Employee 8's one E02 day, with 5 minutes, on the same date as employee 7's E01 day.
        Exec("INSERT INTO AllFULLTABLEDATA (ID, COM_ID, EMP_ID, EMP_NAME, DATEM, ATTEND_STATS, MINUTS_FIRE) VALUES (N'5', 1, 8, N'Omar', @p0, N'E02', 5)", #4/2/2024#)
        ' Employee 7's May row falls outside April and is not listed, so three rows are expected.
        Exec("INSERT INTO AllFULLTABLEDATA (ID, COM_ID, EMP_ID, EMP_NAME, DATEM, ATTEND_STATS, MINUTS_FIRE) VALUES (N'4', 1, 7, N'Ali', @p0, N'P', 0)", #5/1/2024#)
        ' CompanyId 1 matches the COM_ID of every row.
        AppSettings.CompanyId = "1"

        Dim screen = Open(New ReportForm23)
        screen.dat1.Value = #4/1/2024#
        screen.dat2.Value = #4/30/2024#
        screen.txt_id.Text = "7"
        screen._btnRun.PerformClick()

        Assert.Equal(3, screen._gridView.RowCount)
        ' Each row counts the employee's E01/E02 days and sums his late minutes over all his rows
        ' (by EMP_ID; ID is the row's own number).
        Assert.Equal(1.0, CDbl(screen._gridView.GetRowCellValue(0, "DEDUCTION")))
        ' 15 × 3 = 45 for employee 7; employee 8's 5 minutes are not added, and the May row adds
        ' 0.
        Assert.Equal(45.0, CDbl(screen._gridView.GetRowCellValue(2, "DEDUCTION_H")))

        ' An employee picked from the list the screen loads instead.
        screen.txt_id.Text = ""
        ' With the id box cleared, the lookup's value 8 picks the employee.
        screen.LUE_EMP_ID.EditValue = 8
        screen._btnRun.PerformClick()
        Assert.Equal(1, screen._gridView.RowCount)
        Assert.Equal("Omar", screen._gridView.GetRowCellValue(0, "EMP_NAME"))
        screen.Close()
    End Sub

    <Fact>
    Public Sub ReportForm16_SnapshotsTheChosenWorksheetFieldsWithCaptionsAndTotals()
        Exec("DELETE FROM FieldList")
        Exec("DELETE FROM WORKSHEET")
        ' The query row, PK 1, is the parent of field rows 2 and 3 through ParentPK, and it orders
        ' the snapshot by SERIAL.
        Exec("INSERT INTO FieldList (PK, FIELD, QUERY, ORDERBY, site) VALUES (1, N'ALL FIELDS', N'SELECT ,'') FROM WORKSHEET', N'SERIAL', N'WORKSHEET')")
        Exec("INSERT INTO FieldList (PK, ParentPK, FIELDNAME, CAPTION, VISIBLE, ALIGN) VALUES (2, 1, N'SERIAL', N'Serial', 1, N'LEFT')")
        ' AMOUNT is right-aligned, formatted 0.00 and marked Y in TOTAL, so its column gets a
        ' totals row.
        Exec("INSERT INTO FieldList (PK, ParentPK, FIELDNAME, CAPTION, VISIBLE, ALIGN, FORMAT, TOTAL) VALUES (3, 1, N'AMOUNT', N'Amount', 1, N'RIGHT', N'0.00', N'Y')")
        ' WS-1 and WS-2 belong to company 1 and WS-3 to company 2. WS-1 starts on 3/31/2024 at 6
        ' PM and WS-2 on 4/1, and each amount is 12.5.
        For Each ws In {New Object() {"WS-1", 1, "Acme", #3/31/2024 6:00:00 PM#}, New Object() {"WS-2", 1, "Beta", #4/1/2024#}, New Object() {"WS-3", 2, "Acme", #3/5/2024#}}
            Exec("INSERT INTO WORKSHEET (SERIAL, COMPANY, CUSTOMER, BILLTO, EN_NO, TXTYPINVENTRY, AMOUNT, STARTED) VALUES (@p0, @p1, @p2, N'', N'', N'', 12.5, @p3)", ws)
        Next
        ' GCompany 1 limits the snapshot to WS-1 and WS-2, hence 2 Records.
        AppSettings.GCompany = "1"

        Dim screen = Open(New ReportForm16)
        ' Leaving the query's combo lists its fields.
        Raise(screen.ComboBox1, "OnValidating", New ComponentModel.CancelEventArgs)
        Assert.Contains("AMOUNT", screen.AvailableListBox.Items.Cast(Of Object)().Select(Function(i) CStr(i)))
        screen.SecondaryActionButton.PerformClick()

        Assert.Equal("2 Records", screen.StatusLabel.Text)
        Dim serial = screen.ResultsGrid.Columns(0)
        Assert.True(serial.Visible)
        Assert.Equal("Serial", serial.HeaderText)
        Assert.Equal("WS-1", screen.ResultsGrid.Rows(0).Cells(0).Value)
        ' The AMOUNT column is found by its position in the selected list, which the grid's
        ' columns are expected to follow.
        Dim amount = Enumerable.Range(0, screen.SelectedListBox.Items.Count).First(Function(i) CStr(screen.SelectedListBox.Items(i)) = "AMOUNT")
        ' Row 1 holds WS-2's 12.5 formatted with 0.00, while row 2, the totals row, holds 12.5 +
        ' 12.5 = 25 as a number.
        Assert.Equal("12.50", screen.ResultsGrid.Rows(1).Cells(amount).Value)
        Assert.Equal(25.0, CDbl(screen.ResultsGrid.Rows(2).Cells(amount).Value))
        Assert.False(screen.ResultsGrid.Columns(1).Visible)

        ' Typing a serial filters the snapshot at once.
        screen.LeftTextBox1.Text = "WS-2"
        Assert.Equal("1 Records", screen.StatusLabel.Text)

        ' With both pickers checked, only the worksheets started in the range are found, its last day whole.
        screen.LeftTextBox1.Text = ""
        screen.FromDatePicker.Checked = True
        screen.FromDatePicker.Value = #3/1/2024#
        screen.ToDatePicker.Checked = True
        screen.ToDatePicker.Value = #3/31/2024#
        screen.SearchButton.PerformClick()
        ' WS-1, started at 6 PM on 3/31, is found although the To picker's value is 3/31, while
        ' WS-2 of 4/1 is left out.
        Assert.Equal("1 Records", screen.StatusLabel.Text)
        Assert.Equal("WS-1", screen.ResultsGrid.Rows(0).Cells(0).Value)

        ' A format with thousands separators totals the amounts, not the text shown.
        Exec("UPDATE FieldList SET FORMAT = N'#,##0.00' WHERE PK = 3")
        Exec("UPDATE WORKSHEET SET AMOUNT = 1234.5 WHERE SERIAL = N'WS-2'")
        screen.FromDatePicker.Checked = False
        screen.SearchButton.PerformClick()
        ' 1234.5 + 12.5 = 1247, so WS-2 is back in the total: with only the To picker checked, the
        ' dates are no longer filtered. Under #,##0.00 the amount shows as 1,234.50.
        Assert.Equal(1247.0, CDbl(screen.ResultsGrid.Rows(2).Cells(amount).Value))

        ' With no field chosen, typing a serial runs no query.
        screen.ClearSelectedButton.PerformClick()
        screen.LeftTextBox1.Text = "WS-1"
        ' The count stays at the last search's 2 Records.
        Assert.Equal("2 Records", screen.StatusLabel.Text)
        screen.Close()
    End Sub

    ' The June dispatches of company 3's two customers, searched.
    Private Shared Function FindDispatches() As ReportForm18
        For Each table In {"Zentaza_Salidas", "Empresas_Clientes", "Zentaza_Pedidos", "Fennelix_UsuariosWeb", "Ubicaciones", "empresas"}
            Exec("DELETE FROM " & table)
        Next
        Exec("INSERT INTO empresas (id_empresa, abreviatura) VALUES (3, N'ZTZ')")
        ' Web user 40 belongs to company 3 and is the Usuario of both orders.
        Exec("INSERT INTO Fennelix_UsuariosWeb (Id_Usuario, Id_Empresa) VALUES (40, 3)")
        Exec("INSERT INTO Empresas_Clientes (Coddelcliente, Id_Empresa, RazonSocial) VALUES (501, 3, N'Bodega Sur')")
        Exec("INSERT INTO Empresas_Clientes (Coddelcliente, Id_Empresa, RazonSocial) VALUES (502, 3, N'Mercado Norte')")
        Exec("INSERT INTO Ubicaciones (Id_Herramienta, Id_Ubicacion, Ubicacion) VALUES (8, 18, N'Almacen Lima')")
        ' Each array fills Id_Pedidos through Dto1 in column order. Order 501 has Peso 10, base
        ' 100, TotalBultos 4 and Dto1 150, and order 502 has Peso 20, base 50, TotalBultos 6 and
        ' Dto1 80.
        For Each order In {New Object() {501, "HR-1", "Enviado", 10, 2, 3, 100, 4, 150}, New Object() {502, "HR-2", "Pendiente", 20, 5, 1, 50, 6, 80}}
            Exec("INSERT INTO Zentaza_Pedidos (Id_Pedidos, Id_Empresa2, Usuario, herramientasid, ubicacion, Hoja_Ruta, Estado, Peso, Volumen, Cantidad, Base_imponible, TotalBultos, Dto1) " &
                 "VALUES (@p0, 5, 40, 8, N'Lima', @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)", order)
        Next
        ' Dispatches 9001 (guide 71, order 501) and 9002 (guide 72, order 502) fall in June; 9003
        ' of 7/2 does not.
        Exec("INSERT INTO Zentaza_Salidas (Ref_DocumentoSalida, Ref_GuiaSalida, AuxPedido, Id_Empresa, Ref_FechaSalida) VALUES (9001, 71, 501, 3, @p0)", #6/10/2024#)
        Exec("INSERT INTO Zentaza_Salidas (Ref_DocumentoSalida, Ref_GuiaSalida, AuxPedido, Id_Empresa, Ref_FechaSalida) VALUES (9002, 72, 502, 3, @p0)", #6/12/2024#)
        Exec("INSERT INTO Zentaza_Salidas (Ref_DocumentoSalida, Ref_GuiaSalida, AuxPedido, Id_Empresa, Ref_FechaSalida) VALUES (9003, 73, 502, 3, @p0)", #7/2/2024#)
        AppSettings.IdEmpresa = "3"

        Dim screen = Open(New ReportForm18)
        screen.DateFromPicker.Value = #6/1/2024#
        screen.DateToPicker.Value = #6/30/2024#
        screen.SearchButton.PerformClick()
        Return screen
    End Function

    <Fact>
    Public Sub ReportForm18_FindsTheDispatchedOrdersOfThePeriodWithTheirTotals()
        Dim screen = FindDispatches()
        Dim rows = screen.ResultsGrid.Rows
        ' Two dispatches plus the totals row make 3 rows.
        Assert.Equal(3, rows.Count)
        ' Pedido shows the dispatch document 9001, not the order id 501.
        Assert.Equal(9001, CInt(rows(0).Cells("Pedido").Value))
        Assert.Equal("HR-1", rows(0).Cells("HojaRuta").Value)
        Assert.Equal("Pendiente", rows(1).Cells("Estado").Value)
        ' Location 18's name is reached through the order's herramientasid 8.
        Assert.Equal("Almacen Lima", rows(1).Cells("Ubicacion").Value)
        ' The totals row sums each amount under its own column.
        Assert.Equal(150.0, CDbl(rows(2).Cells("Base_imponible").Value))
        ' 100 + 50 = 150, 10 + 20 = 30 and 4 + 6 = 10; TotalCajas and TotalHL both equal the Dto1
        ' sum, 150 + 80 = 230.
        Assert.Equal(30.0, CDbl(rows(2).Cells("Peso").Value))
        Assert.Equal(230.0, CDbl(rows(2).Cells("TotalCajas").Value))
        Assert.Equal(10.0, CDbl(rows(2).Cells("TotalBultos").Value))
        Assert.Equal(230.0, CDbl(rows(2).Cells("TotalHL").Value))

        ' A guide number picks its one dispatch.
        screen.CodeToTextBox.Text = "72"
        screen.SearchButton.PerformClick()
        ' Guide 72 leaves dispatch 9002 and the totals row.
        Assert.Equal(2, screen.ResultsGrid.Rows.Count)
        Assert.Equal("Mercado Norte", screen.ResultsGrid.Rows(0).Cells("RazonSocial").Value)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ReportForm18_PrintsTheListToTheWorkbookTheUserNames()
        Dim screen = FindDispatches()
        ' The rows shown and the totals row.
        Dim file = NewFile("pedidos")
        ChoosingFile(file, Sub() screen.ExportButton.PerformClick())
        Dim cells = SheetCells(file & ".xls")
        ' The workbook is deleted before the asserts, so a failing assert leaves no file behind.
        IO.File.Delete(file & ".xls")
        Assert.Contains("HR-2", cells)
        ' The last five cells are the totals row: 150, 30, 230, 10 and 230.
        Assert.Equal({"150", "30", "230", "10", "230"}, cells.Skip(cells.Count - 5))
        screen.Close()
    End Sub

    ' The cash book of company 1: two account groups (kode orders them), three accounts and their
    ' cash entries, one before the period, one after it; the role's list names its database.
    Private Shared Function OpenCashBook() As ReportForm19
        For Each table In {"ms_kelompok_akun", "ms_akun", "tb_kas"}
            Exec("DELETE FROM " & table)
        Next
        ' Group 8 has kode A1 and group 3 kode B1, so ordering by kode, not by id, puts KAS before
        ' BEBAN.
        Exec("INSERT INTO ms_kelompok_akun (id, kode, nama, kelompok) VALUES (8, N'A1', N'KAS', N'MASUK')")
        Exec("INSERT INTO ms_kelompok_akun (id, kode, nama, kelompok) VALUES (3, N'B1', N'BEBAN', N'BEBAN')")
        ' Each array gives id, id_kelompok, no_urut and nama: Kas Besar and Kas Kecil are in group
        ' 8, and Tol in group 3.
        For Each account In {New Object() {100, 8, 1, "Kas Besar"}, New Object() {101, 8, 2, "Kas Kecil"}, New Object() {102, 3, 3, "Tol"}}
            Exec("INSERT INTO ms_akun (id, id_perusahaan, id_kelompok, no_urut, nama) VALUES (@p0, 1, @p1, @p2, @p3)", account)
        Next
        ' Each entry gives group, account number, date, in and out. Kas Besar takes in 500 on
        ' 12/20/2023, 300 on 1/10 and 1000 on 2/10. Kas Kecil pays out 200 on 1/15, and Tol pays
        ' out 50 on 1/5.
        For Each entry In {New Object() {8, 1, #12/20/2023#, 500, 0}, New Object() {8, 1, #1/10/2024#, 300, 0}, New Object() {8, 2, #1/15/2024#, 0, 200},
                           New Object() {3, 3, #1/5/2024#, 0, 50}, New Object() {8, 1, #2/10/2024#, 1000, 0}}
            Exec("INSERT INTO tb_kas (id_perusahaan, id_kelompok, no_urut, tanggal, masuk, keluar) VALUES (1, @p0, @p1, @p2, @p3, @p4)", entry)
        Next
        AppSettings.CompanyId = "1"
        AppSettings.StartDate = #1/1/2024#
        AppSettings.CompanyData = New DataSet
        AppSettings.CompanyData.Tables.Add().Columns.Add("nama_db")
        AppSettings.CompanyData.Tables(0).Rows.Add("App")
        FirstRole()
        Dim screen = Open(New ReportForm19)
        ' With StartDate 1/1/2024, this sets the period to January 2024.
        screen.DatePicker.Value = #1/31/2024#
        Return screen
    End Function

    ''' <summary>
    ''' Reads the named cells of one row as strings, in the order given, so a row can be compared
    ''' with an array.
    ''' </summary>
    Private Shared Function Row(grid As DataGridView, index As Integer, ParamArray columns As String()) As String()
        Return columns.Select(Function(c) CStr(grid.Rows(index).Cells(c).Value)).ToArray()
    End Function

    <Fact>
    Public Sub ReportForm19_ShowsTheCashBookByGroupThenByAccount()
        Dim screen = OpenCashBook()
        ' Opening in and out (the role's database, undated), in and out of the period, over or short.
        screen.ForwardButton.PerformClick()
        Assert.Equal(3, screen.MainGrid.Rows.Count)
        ' 1800 = 500 + 300 + 1000, all of group 8's ins whatever their date. 300 in and 200 out
        ' fall in January, and 1700 = 1800 − 200 + 300 − 200.
        Assert.Equal({"KAS", "1800", "200", "300", "200", "1700", "0"}, Row(screen.MainGrid, 0, "Column34", "Column37", "Column38", "Column39", "Column40", "Column42", "Column43"))
        ' The 250 out is 200 from Kas Kecil plus 50 from Tol.
        Assert.Equal({"300", "250", "1700", "100"}, Row(screen.MainGrid, 2, "Column39", "Column40", "Column42", "Column43"))

        ' Every group with its accounts' balances from sp_saldo_akun: each account keeps its side.
        screen.ShowButton.PerformClick()
        Assert.True(screen.DetailGrid.Visible)
        ' Group 8's 800 is 500 + 300, the ins up to 1/31, without the 2/10 entry, and its 200 is
        ' Kas Kecil's out. The balance is 800 − 200 − 50 = 550.
        Assert.Equal({"800", "200"}, Row(screen.DetailGrid, 0, "Column18", "Column19"))
        Assert.Equal("Saldo : 550", screen.DetailGrid.Rows(2).Cells("Column12").Value)

        ' A group opened: its accounts by number.
        screen.DetailGrid.CurrentCell = screen.DetailGrid.Rows(0).Cells("Column12")
        Raise(screen.DetailGrid, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
        Assert.Equal(3, screen.SummaryGrid.Rows.Count)
        Assert.Equal({"Kas Kecil", "0", "200", "0", "400"}, Row(screen.SummaryGrid, 1, "Column25", "Column28", "Column29", "Column31", "Column32"))

        ' An account opened: its listing, told the account.
        screen.SummaryGrid.CurrentCell = screen.SummaryGrid.Rows(0).Cells("Column25")
        Raise(screen.SummaryGrid, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
        Assert.Contains(My.Forms.ListingForm, My.Forms.SessionInfo.MdiChildren)
        ' ListingId is 1, Kas Besar's no_urut, not its id 100.
        Assert.Equal({"1", "Kas Besar"}, {AppSettings.ListingId, AppSettings.ListingText})
        ' The listing form is still open among the MDI children, so it is closed here.
        My.Forms.ListingForm.Close()
        screen.Close()
    End Sub

    <Fact>
    Public Sub ReportForm19_WritesTheCashBookToItsTextFile()
        Dim screen = OpenCashBook()
        ' The file is written beside the application; its lines are read and the file is deleted
        ' before the asserts.
        Dim file = IO.Path.Combine(Application.StartupPath, "Buku Kas.txt")
        ' Asked whether to show or print it, the user cancels.
        OnDialog(Sub(box) box.DialogResult = DialogResult.Cancel, Sub() screen.ExportButton.PerformClick())
        Dim lines = IO.File.ReadAllLines(file)
        IO.File.Delete(file)
        Dim account = lines.Single(Function(l) l.Contains("Kas Besar"))
        ' After its first three tokens, Kas Besar's line reads 1800, 300, 0 and 2100, where 2100 =
        ' 1800 + 300 − 0.
        Assert.Equal({"1800", "300", "0", "2100"}, account.Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Skip(3).ToArray())
        ' This line's text is not among the seeded group or account names.
        Assert.Contains(lines, Function(l) l.Trim() = "BEBAN POTONGAN MAKAN")
        screen.Close()
    End Sub

End Class

' The group G screens against the SQL Server stand-in (db/G_group.sql): each is opened as the program
' opens it, its input entered and its button pressed, and the result read back from the screen or
' the database.
<Collection("Database")>
Public Class GroupGTests

    ' Runs a SQL text with its values as parameters @p0, @p1, ...
    Private Shared Sub Exec(sql As String, ParamArray values As Object())
        Dim db As New DataAccess3
        db.SetCommand(sql, CType(CommandType.Text, CommandKind))
        For i As Integer = 0 To values.Length - 1
            db.AddParameter("@p" & i, SqlDataType.NVarChar, values(i), ParamDirection.Input, True)
        Next
        db.ExecuteCommand()
    End Sub

    Private Shared Function Open(Of T As Form)(screen As T) As T
        screen.Show()
        Application.DoEvents()
        Return screen
    End Function

    Private Shared Function Cell(view As DevExpress.XtraGrid.Views.Grid.GridView, row As Integer, column As String) As Object
        Return view.GetRowCellValue(row, column)
    End Function

    <Fact>
    Public Sub ReportForm14_ListsTheTripSheetsOfTheDepartmentWithWhatIsLeftToPay()
        For Each table In {"tora_eksternal", "sj", "vendor", "truck_external", "bayar_tora"}
            Exec("DELETE FROM " & table)
        Next
        Exec("INSERT INTO vendor (vendor_id, vendor_nama) VALUES (1, N'PT Angkut')")
        Exec("INSERT INTO truck_external (truck_id, truck_nomor) VALUES (5, N'B 1234 XY')")
        Exec("INSERT INTO sj (id_sj, sj, tgl) VALUES (9, 77, @p0)", #3/2/2024#)
        Exec("INSERT INTO tora_eksternal (id_tora, no_tora, id_rit, tgl_tora, id_vendor, id_do, id_truck, dept_id, id_dept, keterangan, pokok, cash_advance, meal, labour, grandtotal, keamanan, air, flaghapus) " &
             "VALUES (1, 100, 3, @p0, 1, 9, 5, 2, 2, N'Tanjung Priok', 1000, 200, 50, 0, 1500, 0, 0, 0)", #3/3/2024#)
        Exec("INSERT INTO tora_eksternal (id_tora, no_tora, tgl_tora, id_truck, id_dept, grandtotal, flaghapus) VALUES (2, 101, @p0, 5, 2, 900, 1)", #3/3/2024#)
        Exec("INSERT INTO tora_eksternal (id_tora, no_tora, tgl_tora, id_truck, id_dept, grandtotal, flaghapus) VALUES (3, 102, @p0, 5, 4, 700, 0)", #3/3/2024#)
        Exec("INSERT INTO bayar_tora (id_tora, jumlah) VALUES (1, 400)")
        Exec("INSERT INTO bayar_tora (id_tora, jumlah) VALUES (1, 200)")
        AppSettings.DepartmentId = "2"

        Dim screen = Open(New ReportForm14)
        screen._fromDatePicker.Value = #3/1/2024#
        screen._toDatePicker.Value = #3/31/2024#
        screen._nameBox.Text = "1234"
        screen._searchButton.PerformClick()

        Assert.Equal(1, screen._reportView.RowCount)
        Assert.Equal("PT Angkut", Cell(screen._reportView, 0, "vendor_nama"))
        Assert.Equal("77", Cell(screen._reportView, 0, "sj_nomor"))
        Assert.Equal(600D, CDec(Cell(screen._reportView, 0, "terbayar")))
        Assert.Equal(900D, CDec(Cell(screen._reportView, 0, "sisa")))

        ' A delivery-note number that no sheet carries leaves the list empty.
        screen._secondCodeBox.Text = "78"
        screen._searchButton.PerformClick()
        Assert.Equal(0, screen._reportView.RowCount)
        screen.Close()
    End Sub

    <Fact>
    Public Sub ReportForm23_ShowsTheAttendanceOfTheChosenEmployeeWithItsDeductions()
        Exec("DELETE FROM TBL_EMP")
        Exec("DELETE FROM AllFULLTABLEDATA")
        Exec("INSERT INTO TBL_EMP (EMP_ID, EMP_NAME, COM_ID, Loginname) VALUES (7, N'Ali', 1, N'ali')")
        Exec("INSERT INTO TBL_EMP (EMP_ID, EMP_NAME, COM_ID, Loginname) VALUES (8, N'Omar', 1, N'omar')")
        For Each day In {#4/1/2024#, #4/2/2024#, #4/3/2024#}
            Exec("INSERT INTO AllFULLTABLEDATA (ID, COM_ID, EMP_ID, EMP_NAME, DATEM, SHIFT_NAME, ATTEND_STATS, MINUTS_FIRE) VALUES (N'7', 1, 7, N'Ali', @p0, N'Morning', @p1, 15)", day, If(day = #4/2/2024#, "E01", "P"))
        Next
        Exec("INSERT INTO AllFULLTABLEDATA (ID, COM_ID, EMP_ID, EMP_NAME, DATEM, ATTEND_STATS, MINUTS_FIRE) VALUES (N'8', 1, 8, N'Omar', @p0, N'E02', 5)", #4/2/2024#)
        Exec("INSERT INTO AllFULLTABLEDATA (ID, COM_ID, EMP_ID, EMP_NAME, DATEM, ATTEND_STATS, MINUTS_FIRE) VALUES (N'7', 1, 7, N'Ali', @p0, N'P', 0)", #5/1/2024#)
        AppSettings.CompanyId = "1"

        Dim screen = Open(New ReportForm23)
        screen.dat1.Value = #4/1/2024#
        screen.dat2.Value = #4/30/2024#
        screen.txt_id.Text = "7"
        screen._btnRun.PerformClick()

        Assert.Equal(3, screen._gridView.RowCount)
        ' Each row counts the employee's E01/E02 days and sums his late minutes over all his rows.
        Assert.Equal(1.0, CDbl(Cell(screen._gridView, 0, "DEDUCTION")))
        Assert.Equal(45.0, CDbl(Cell(screen._gridView, 2, "DEDUCTION_H")))
        screen.Close()
    End Sub

End Class

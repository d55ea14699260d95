' Loads delivery detail rows from the database into a detail table and updates the loaded and
' remaining quantity boxes, recalculates one data row's amount columns from the pricing modes of
' the focused grid row, and sums grid columns into form totals. RefreshReport, CountByCode and
' CountByKey each rebuild the shared _commandText before passing it to _dataAccess, so the field
' only holds the most recent query. CalculateRow reads its selectors from the focused row of
' _itemGridView, refreshes BaseBox from every grid row and then calls RecalculateTotals.
' ComputeTotals keeps its own running sums in the four total fields.
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Target of RefreshReport, which always writes into the table's last row and then appends a
    ''' blank row. The table therefore needs at least one row before the copy loop starts, and
    ''' afterwards it ends with an empty trailing row.
    ''' </summary>
    Private _detailTable As DataTable
    ''' <summary>
    ''' These four sums are reset and refilled only by ComputeTotals. Each one comes from a
    ''' different column of the item grid.
    ''' </summary>
    Private _totalFreight As Double
    Private _totalCost As Double
    Private _totalSurcharge As Double
    Private _totalDiscount As Double
    ''' <summary>
    ''' RefreshReport writes the sum of SoLuong into LoadedQuantityBox and sets RemainingQuantityBox
    ''' to TotalQuantityBox minus that sum.
    ''' </summary>
    Friend TotalQuantityBox As TextBox
    Friend RemainingQuantityBox As TextBox
    Friend LoadedQuantityBox As TextBox

    Public Sub RefreshReport()
        Dim total As Double = 0
        Dim ds As New DataSet
        ' Val turns a non-numeric label into 0, so the query text always carries a number in that
        ' position.
        _commandText = "" & CStr(Val(_totalLabel.Text)) & "" & CStr(RecordId) & ""
        _dataAccess.FillDataSet(_commandText, ds)
        apjd()
        ' Each result row fills the current last row and then adds a new one, so row i lands in
        ' the blank row added by the previous pass. An empty result skips the loop and the loaded
        ' quantity becomes 0.
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            _detailTable.Rows(_detailTable.Rows.Count - 1)("MaGH") = ds.Tables(0).Rows(i)("MaGH")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("TenMakhachhang") = ds.Tables(0).Rows(i)("TenMakhachhang")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("T_ngay") = ds.Tables(0).Rows(i)("T_ngay")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("SoLuong") = ds.Tables(0).Rows(i)("SoLuong")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("DiaChi") = ds.Tables(0).Rows(i)("DiaChi")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("Mahang") = ds.Tables(0).Rows(i)("Mahang")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("Hinhthuc") = ds.Tables(0).Rows(i)("Hinhthuc")
            _detailTable.Rows(_detailTable.Rows.Count - 1)("MaKH") = ds.Tables(0).Rows(i)("MaKH")
            _detailTable.Rows.Add()
            total += Val(ds.Tables(0).Rows(i)("SoLuong"))
        Next
        LoadedQuantityBox.Text = CStr(total)
        ' The remaining quantity is re-parsed from the text just written. For example, quantities
        ' 3 and 5 give a loaded total of 8, and a total of 20 leaves 12.
        RemainingQuantityBox.Text = CStr(Val(TotalQuantityBox.Text) - Val(LoadedQuantityBox.Text))
        ' Auto width is turned off first so that BestFitColumns can size each column to its
        ' content.
        LookupGridView.OptionsView.ColumnAutoWidth = False
        LookupGridView.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Takes its mode values from the focused grid row, not from row, so row should be the focused
    ''' record for consistent results. Every amount is stored as formatted text and read back
    ''' through Val, so the order of assignments decides which value a later step sees.
    ''' </summary>
    Public Sub CalculateRow(ByVal row As DataRow)
        ' In the If/ElseIf chain below, the first matching branch wins and at most one branch
        ' runs. Each branch ends by writing Hinhthuc back into row.
        Dim hinhthuc As Object = _itemGridView.GetFocusedRowCellValue("Hinhthuc")
        If hinhthuc = "" Then
            ' For example, So_cont 2 and Don_gia 1500 give a DoanhThu of 3000 in AmountFormat.
            row("DoanhThu") = Format(Val(row("So_cont")) * Val(row("Don_gia")), AppSettings.AmountFormat)
            row("ThanhTien") = Format(Val(row("Cuoc_van_chuyen")) + Val(row("Chi_bang_tien")), AppSettings.AmountFormat)
            ' The discount is taken off after ThanhTien has used the old freight. For example,
            ' freight 1000, Chi_bang_tien 200 and Chiet_khau 50 give ThanhTien 1200 and a freight
            ' of 950.
            row("Cuoc_van_chuyen") = Format(Val(row("Cuoc_van_chuyen")) - Val(row("Chiet_khau")), AppSettings.AmountFormat)
            row("Hinhthuc") = ""

        ElseIf hinhthuc = "" Then
            row("DoanhThu") = Format(Val(row("So_cont")) * Val(row("Don_gia")), AppSettings.AmountFormat)
            row("Cuoc_van_chuyen") = Format(Val(row("ThanhTien")) + Val(row("Chi_bang_tien")), AppSettings.AmountFormat)
            row("ThanhTien") = Format(Val(row("ThanhTien")) - Val(row("Chiet_khau")), AppSettings.AmountFormat)
            row("Hinhthuc") = ""

        ElseIf hinhthuc = "" Then
            row("ThanhTien") = Format(Val(row("So_cont")) * Val(row("Don_gia")), AppSettings.AmountFormat)
            row("ThanhTien") = Format(Val(row("Cuoc_van_chuyen")) + Val(row("Chi_bang_tien")), AppSettings.AmountFormat)
            row("ThanhTien") = Format(Val(row("Cuoc_van_chuyen")) - Val(row("Chiet_khau")), AppSettings.AmountFormat)
            row("Hinhthuc") = ""

        ElseIf hinhthuc = "" Then
            row("DoanhThu") = Format(Val(row("SoCont")) * Val(row("Don_gia")), AppSettings.AmountFormat)
            row("ThanhTien") = Format(Val(row("Cuoc_van_chuyen")) + Val(row("Chi_bang_tien")), AppSettings.AmountFormat)
            row("DoanhThu") = Format(Val(row("ThanhTien")) - Val(row("Chiet_khau")), AppSettings.AmountFormat)
            row("Hinhthuc") = ""

        ElseIf hinhthuc = "" Then
            row("DoanhThu") = Format(1 * Val(row("Gia_khoan")), AppSettings.AmountFormat)
            row("DoanhThu") = Format(Val(row("ThanhTien")) + Val(row("Chi_bang_tien")), AppSettings.AmountFormat)
            row("Cuoc_van_chuyen") = Format(Val(row("ThanhTien")) - Val(row("Chiet_khau")), AppSettings.AmountFormat)
            row("Hinhthuc") = ""

        ElseIf hinhthuc = "" Then
            ' The comparisons are late-bound on the grid cell objects. If Gia2T differs from
            ' So_cont, the SoLuong-versus-GiacX4 test chooses between Don_vi_tinh times Don_gia
            ' and SoLuong times Gia_khoan; otherwise So_cont times Gia_khoan is used.
            If _itemGridView.GetFocusedRowCellValue("Gia2T") <> _itemGridView.GetFocusedRowCellValue("So_cont") Then
                If _itemGridView.GetFocusedRowCellValue("SoLuong") > _itemGridView.GetFocusedRowCellValue("GiacX4") Then
                    row("Cuoc_van_chuyen") = Format(Val(row("Don_vi_tinh")) * Val(row("Don_gia")), AppSettings.AmountFormat)
                Else
                    row("Cuoc_van_chuyen") = Format(Val(row("SoLuong")) * Val(row("Gia_khoan")), AppSettings.AmountFormat)
                End If
            Else
                row("Cuoc_van_chuyen") = Format(Val(row("So_cont")) * Val(row("Gia_khoan")), AppSettings.AmountFormat)
            End If
            row("Cuoc_van_chuyen") = Format(Val(row("ThanhTien")) + Val(row("Chi_bang_tien")), AppSettings.AmountFormat)
            row("ThanhTien") = Format(Val(row("ThanhTien")) - Val(row("Chiet_khau")), AppSettings.AmountFormat)
            row("Hinhthuc") = ""

        ElseIf hinhthuc = "" Then
            ' Same nested pattern as the previous branch, this time choosing by SoCont against
            ' So_cont and then SoLuong against Gia4X.
            If _itemGridView.GetFocusedRowCellValue("SoCont") <> _itemGridView.GetFocusedRowCellValue("So_cont") Then
                If _itemGridView.GetFocusedRowCellValue("SoLuong") < _itemGridView.GetFocusedRowCellValue("Gia4X") Then
                    row("ThanhTien") = Format(Val(row("So_cont")) * Val(row("Don_gia")), AppSettings.AmountFormat)
                Else
                    row("Cuoc_van_chuyen") = Format(Val(row("SoLuong")) * Val(row("Don_gia")), AppSettings.AmountFormat)
                End If
            Else
                row("DoanhThu") = Format(Val(row("So_cont")) * Val(row("Don_gia")), AppSettings.AmountFormat)
            End If
            row("ThanhTien") = Format(Val(row("ThanhTien")) + Val(row("Chi_bang_tien")), AppSettings.AmountFormat)
            row("ThanhTien") = Format(Val(row("Cuoc_van_chuyen")) - Val(row("Chiet_khau")), AppSettings.AmountFormat)
            row("Hinhthuc") = ""

        ElseIf hinhthuc = "" Then
            ' The three-way product is divided by 10000. For example, So_cont 2, Do_xang_dau 50
            ' and Don_gia 1000 give 100000 / 10000 = 10.
            row("DoanhThu") = Format(Val(row("So_cont")) * Val(row("Do_xang_dau")) * Val(row("Don_gia")) / 10000, AppSettings.AmountFormat)
            row("ThanhTien") = Format(Val(row("Cuoc_van_chuyen")) + Val(row("Chi_bang_tien")), AppSettings.AmountFormat)
            row("DoanhThu") = Format(Val(row("DoanhThu")) - Val(row("Chiet_khau")), AppSettings.AmountFormat)
            row("Hinhthuc") = ""

        ElseIf hinhthuc = "" Then
            row("ThanhTien") = Format(Val(row("So_cont")) * Val(row("Gia_khoan")) * Val(row("Don_vi_tinh")), AppSettings.AmountFormat)
            row("Cuoc_van_chuyen") = Format(Val(row("ThanhTien")) + Val(row("Chi_bang_tien")), AppSettings.AmountFormat)
            row("Cuoc_van_chuyen") = Format(Val(row("Cuoc_van_chuyen")) - Val(row("Chiet_khau")), AppSettings.AmountFormat)
            row("Hinhthuc") = ""
        End If

        ' Depends on the focused row's Don_gia6 flag. When it is True, the discounted revenue and
        ' Dc1 are derived; when it is not, values are copied straight across. Both paths format
        ' without AmountFormat.
        If _itemGridView.GetFocusedRowCellValue("Don_gia6") = True Then
            row("ThanhTien") = Format(Val(row("DoanhThu")) - Val(row("Chiet_khau")), "")
            row("Dc1") = Format(Val(row("Cuoc_van_chuyen")) + Val(row("Cuoc_ton_kho")), "")
        Else
            row("Cuoc_van_chuyen") = Format(Val(row("ThanhTien")), "")
            row("Chiet_khau") = Format(Val(row("DoanhThu")), "")
        End If

        ' A second selector chain, keyed on the focused row's So_km, with the same first-match
        ' rule. Each branch writes So_km back into row.
        Dim soKm As Object = _itemGridView.GetFocusedRowCellValue("So_km")
        If soKm = "" Then
            row("Khe") = Format(Val(row("Don_vi_tinh")) * Val(row("Alpha")), AppSettings.AmountFormat)
            row("s_b") = Format(Val(row("Gia_khoan")) + Val(row("Gia")), AppSettings.AmountFormat)
            row("s_x") = Format(Val(row("Cuoc_co_gio_cho")) - Val(row("Cuoc_khac")), AppSettings.AmountFormat)
            row("So_km") = ""

        ElseIf soKm = "" Then
            row("Cuoc_co_gio_cho") = Format(Val(row("So_phieu")) * Val(row("Ton_kho_binh_quan")), AppSettings.AmountFormat)
            row("Gia_khoan") = Format(Val(row("s_x")) + Val(row("Gia")), AppSettings.AmountFormat)
            row("s_x") = Format(Val(row("s_b")) - Val(row("Chiet_khau")), AppSettings.AmountFormat)
            row("So_km") = ""

        ElseIf soKm = "" Then
            row("s_x") = Format(Val(row("Don_vi_tinh")) * Val(row("Alpha")), AppSettings.AmountFormat)
            row("Cuoc_co_gio_cho") = Format(Val(row("Gia_khoan")) + Val(row("Cuoc_bao_hiem")), AppSettings.AmountFormat)
            row("Khe") = Format(Val(row("s_x")) - Val(row("Chiet_khau")), AppSettings.AmountFormat)
            row("So_km") = ""

        ElseIf soKm = "" Then
            row("Gia_khoan") = Format(Val(row("Gia2T")) * Val(row("Alpha")), AppSettings.AmountFormat)
            row("s_b") = Format(Val(row("Gia_khoan")) + Val(row("Cuoc_bao_hiem")), AppSettings.AmountFormat)
            row("Gia_khoan") = Format(Val(row("Gia_khoan")) - Val(row("Cuoc_khac")), AppSettings.AmountFormat)
            row("So_km") = ""

        ElseIf soKm = "" Then
            row("Gia_khoan") = Format(1 * Val(row("Alpha")), AppSettings.AmountFormat)
            row("Khe") = Format(Val(row("Cuoc_co_gio_cho")) + Val(row("Cuoc_bao_hiem")), AppSettings.AmountFormat)
            row("Gia_khoan") = Format(Val(row("s_b")) - Val(row("Chiet_khau")), AppSettings.AmountFormat)
            row("So_km") = ""

        ElseIf soKm = "" Then
            row("s_b") = Format(Val(row("So_phieu")) * Val(row("Ton_kho_binh_quan")), AppSettings.AmountFormat)
            If _itemGridView.GetFocusedRowCellValue("SoLuong") <> _itemGridView.GetFocusedRowCellValue("So_cont") Then
                If _itemGridView.GetFocusedRowCellValue("SoCont") > _itemGridView.GetFocusedRowCellValue("So_cont") Then
                    row("Khe") = Format(Val(row("Don_vi_tinh")) * Val(row("Alpha")), AppSettings.AmountFormat)
                Else
                    row("s_b") = Format(Val(row("SoLuong")) * Val(row("Ton_kho_binh_quan")), AppSettings.AmountFormat)
                End If
            Else
                row("Khe") = Format(Val(row("So_cont")) * Val(row("Alpha")), AppSettings.AmountFormat)
            End If
            row("Cuoc_co_gio_cho") = Format(Val(row("Khe")) + Val(row("Cuoc_khac")), AppSettings.AmountFormat)
            row("Cuoc_co_gio_cho") = Format(Val(row("Cuoc_co_gio_cho")) - Val(row("Chiet_khau")), AppSettings.AmountFormat)
            row("So_km") = ""

        ElseIf soKm = "" Then
            If _itemGridView.GetFocusedRowCellValue("Gia2T") <> _itemGridView.GetFocusedRowCellValue("So_cont") Then
                If _itemGridView.GetFocusedRowCellValue("SoCont") < _itemGridView.GetFocusedRowCellValue("So_cont") Then
                    row("Gia_khoan") = Format(Val(row("So_cont")) * Val(row("Alpha")), AppSettings.AmountFormat)
                Else
                    row("Gia_khoan") = Format(Val(row("SoLuong")) * Val(row("Ton_kho_binh_quan")), AppSettings.AmountFormat)
                End If
            Else
                row("s_x") = Format(Val(row("Gia4X")) * Val(row("Ton_kho_binh_quan")), AppSettings.AmountFormat)
            End If
            row("s_b") = Format(Val(row("Gia_khoan")) + Val(row("Cuoc_bao_hiem")), AppSettings.AmountFormat)
            row("s_x") = Format(Val(row("Khe")) - Val(row("Chiet_khau")), AppSettings.AmountFormat)
            row("So_km") = ""

        ElseIf soKm = "" Then
            ' As in the first chain, the three-way product is scaled down by 10000 before it is
            ' formatted.
            row("Gia_khoan") = Format(Val(row("Ngay_khac")) * Val(row("Binh_quan")) * Val(row("Alpha")) / 10000, AppSettings.AmountFormat)
            row("Gia_khoan") = Format(Val(row("s_b")) + Val(row("Cuoc_bao_hiem")), AppSettings.AmountFormat)
            row("Gia_khoan") = Format(Val(row("s_x")) - Val(row("Du_thu")), AppSettings.AmountFormat)
            row("So_km") = ""

        ElseIf soKm = "" Then
            row("Khe") = Format(Val(row("So_cont")) * Val(row("Ton_kho_binh_quan")) * Val(row("Do_xang_dau")), AppSettings.AmountFormat)
            row("Khe") = Format(Val(row("s_b")) + Val(row("Cuoc_bao_hiem")), AppSettings.AmountFormat)
            row("Cuoc_co_gio_cho") = Format(Val(row("s_x")) - Val(row("Du_thu")), AppSettings.AmountFormat)
            row("So_km") = ""
        End If

        ' The second Don_gia6 block, which sets Thanh_tien (with an underscore) as distinct from
        ' ThanhTien.
        If _itemGridView.GetFocusedRowCellValue("Don_gia6") = True Then
            row("s_x") = Format(Val(row("s_b")) - Val(row("Cuoc_ton_kho")), "")
            row("Thanh_tien") = Format(Val(row("Cuoc_co_gio_cho")) + Val(row("Cuoc_khac")), "")
        Else
            row("Gia_khoan") = Format(Val(row("Khe")), "")
            row("Thanh_tien") = Format(Val(row("Cuoc_co_gio_cho")), "")
        End If

        ' Tong_chi is compared late-bound. When it is positive, Tong_nhan is Tong_cuoc scaled by
        ' the number in NotesLabel: for example, Gia4X 3 and Gia 200 give 600, and a label of 1.1
        ' gives 660. Val reads only a dot as the decimal point, and it reads non-numeric text as
        ' 0.
        If row("Tong_chi") > 0 Then
            row("Tong_cuoc") = Format(Val(row("Gia4X")) * Val(row("Gia")), AppSettings.AmountFormat)
            row("Tong_nhan") = Format(Val(row("Tong_cuoc")) * Val(NotesLabel.Text), AppSettings.AmountFormat)
            row("ThanhTien") = Format(Val(row("Dc1")) + Val(row("Cuoc_khac")), AppSettings.AmountFormat)
        Else
            row("Cuoc_khac") = 0
            row("ThanhTien") = Format(Val(row("DoanhThu")), AppSettings.AmountFormat)
        End If

        ' Clearing the box first makes the running sum start from 0. The sum covers every row of
        ' _itemGridView, not just row, and it is re-formatted after each addition.
        BaseBox.Clear()
        For i As Integer = 0 To _itemGridView.RowCount - 1
            BaseBox.Text = Format(Val(BaseBox.Text) + Val(_itemGridView.GetRowCellValue(i, "Cuoc_van_chuyen")), AppSettings.AmountFormat)
        Next
        ' Runs only after BaseBox holds the new freight sum.
        RecalculateTotals()
    End Sub

    ''' <summary>
    ''' Each total restarts at 0 before the loop, so repeated calls do not accumulate. Blank cells
    ''' count as 0 through Val, and the sums cover the rows the view currently holds.
    ''' </summary>
    Public Sub ComputeTotals()
        _totalFreight = 0
        _totalSurcharge = 0
        _totalDiscount = 0
        _totalCost = 0
        For i As Integer = 0 To _itemGridView.RowCount - 1
            _totalFreight += Val(_itemGridView.GetRowCellValue(i, "Tong_tien"))
            _totalCost += Val(_itemGridView.GetRowCellValue(i, "Tong_chi_phi"))
            _totalSurcharge += Val(_itemGridView.GetRowCellValue(i, "Tong_phu_thu"))
            _totalDiscount += Val(_itemGridView.GetRowCellValue(i, "Chiet_khau"))
        Next
    End Sub

    Public Function CountByCode(ByVal code As String) As Integer
        ' Doubling single quotes keeps a code with an apostrophe as one literal when it is
        ' embedded in the command text. For example, ab'c becomes ab''c.
        _commandText = "" & Replace(code, "'", "''") & ""
        Return CInt(_dataAccess.byob(_commandText))
    End Function

    ''' <summary>
    ''' The query combines the key, the period start and end dates in SqlDateFormat, and the branch
    ''' number.
    ''' </summary>
    Public Function CountByKey(ByVal key As Integer) As Integer
        _commandText = "" & CStr(key) & "" & Format(AppSettings.PeriodStartDate, AppSettings.SqlDateFormat) & "" & Format(AppSettings.PeriodEndDate, AppSettings.SqlDateFormat) & "" & CStr(AppSettings.BranchNo)
        ' Returns one more than the scalar result, so a result of 4 yields 5.
        Return CInt(_dataAccess.byob(_commandText) + 1)
    End Function

End Class

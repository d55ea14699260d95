Partial Public Class EntryForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scratch SQL text shared by every method here; each method assigns it right before running
    ''' it, so it holds only the latest statement between calls.
    ''' </summary>
    Dim strSQL As String
    Dim idNgayTon As Integer
    Dim Phim_giam_gia As Double
    Dim idPhieu As Double
    ''' <summary>
    ''' This and the five totals below reach spd_SalesOrder_Add only through the fixed bindings in
    ''' SaveDocument; the parameter each one feeds is set there, not by its name.
    ''' </summary>
    Dim ck As Double
    Dim soluong As Double
    Dim tongcong As Double
    Dim tienthue As Double
    Dim tongcong_giamgia As Double
    Dim tong_sau_thue As Double

    ''' <summary>
    ''' Its SelectedIndex picks a row of ds.Tables(0) in ApplyItemLine and its SelectedValue is used
    ''' as a Kenh KeyID, so the item order must match that table's row order.
    ''' </summary>
    Friend cbKenh As System.Windows.Forms.ComboBox
    Friend txtSoDonHang As System.Windows.Forms.TextBox
    Friend txtKetThuc As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Order lines read by SaveDocument through the columns ID_PRODUCTS, MaHang, Serial and
    ''' GiamGia; only row 0's GiamGia chooses the discount parameters.
    ''' </summary>
    Friend gvDonHang As DevExpress.XtraGrid.Views.Grid.GridView
    Friend lkpKhachHang As DevExpress.XtraEditors.LookUpEdit
    Friend txtThanhTienSauThue As System.Windows.Forms.TextBox
    Friend txtThanhTienSauThue_GiamGia_SauThue As System.Windows.Forms.TextBox
    Friend txtThanhTien_GiamGia_SauThue As System.Windows.Forms.TextBox
    Friend dtpNgayXuatKho As System.Windows.Forms.DateTimePicker
    Friend txtGhiChu As System.Windows.Forms.TextBox

#Region "Phương thức"

    ''' <summary>
    ''' Saves the order in a fixed sequence: run spd_SalesOrder_Add, fetch an id into Label2, attach
    ''' grid lines to that id, mark their serials, then call InsertDetail. Each later step reads
    ''' Label2, so the id lookup must come right after the procedure runs.
    ''' </summary>
    Public Sub SaveDocument()

        ' The procedure is named first, every TruyenThamSo call then adds one parameter, and
        ' ThucThiPhuongThuc runs it.
        _database.TruyenPhuongThuc("spd_SalesOrder_Add", CommandKind.StoredProcedure)
        ' Val reads only the leading number: "125" gives 125, "12A" gives 12, and text with no
        ' leading digits gives 0.
        _database.TruyenThamSo("@KeyID_Kho", SqlDataType.Int, Val(txtSoDonHang.Text), ParamDirection.Input, True)
        ' The date is sent as text formatted with AppSettings.DateFormat rather than as a Date
        ' value; @DueDay and InsertDetail's dates use the same pattern.
        _database.TruyenThamSo("@InvoiceDate", SqlDataType.DateTime, Format(_datePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _database.TruyenThamSo("@Export", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@KeyID_Partner", SqlDataType.Int, _categoryLookUp.EditValue, ParamDirection.Input, True)
        _database.TruyenThamSo("@Amount", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@AmountOriginal", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@KeyID_Employee", SqlDataType.Int, lkpKhachHang.EditValue, ParamDirection.Input, True)
        _database.TruyenThamSo("@KeyID_Block", SqlDataType.Int, Val(_unitLookup.EditValue), ParamDirection.Input, True)
        ' GetColumnValue reads the Code field of the row currently selected in _customerLookUp,
        ' not its displayed text.
        _database.TruyenThamSo("@Code", SqlDataType.VarChar, _customerLookUp.GetColumnValue("Code"), ParamDirection.Input, True)
        _database.TruyenThamSo("@Reason", SqlDataType.VarChar, lkpKhachHang.GetColumnValue("Name"), ParamDirection.Input, True)
        _database.TruyenThamSo("@KetThuc", SqlDataType.Int, 15, ParamDirection.Input, True)
        _database.TruyenThamSo("@NgayDenKho", SqlDataType.Int, 15, ParamDirection.Input, True)
        _database.TruyenThamSo("@DonGia_SauThue", SqlDataType.Float, Phim_giam_gia, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_SauThue", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_SauGiamGia_CK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_SauThue_GiamGia_SauThue", SqlDataType.Float, 0, ParamDirection.Input, True)
        ' The six totals bind in this order: tong_sau_thue, tongcong_giamgia, tienthue, ck,
        ' tongcong, soluong; changing which total feeds which parameter means editing these lines.
        _database.TruyenThamSo("@Amount_GiamGia_SauThue", SqlDataType.Float, tong_sau_thue, ParamDirection.Input, True)
        _database.TruyenThamSo("@Amount_SauThue", SqlDataType.Float, tongcong_giamgia, ParamDirection.Input, True)
        _database.TruyenThamSo("@AmountOriginal_GiamGia_SauThue", SqlDataType.Float, tienthue, ParamDirection.Input, True)
        _database.TruyenThamSo("@AmountOriginal_SauThue", SqlDataType.Float, ck, ParamDirection.Input, True)
        _database.TruyenThamSo("@MoneyGiamTru", SqlDataType.Float, tongcong, ParamDirection.Input, True)
        _database.TruyenThamSo("@MoneyTraTruoc", SqlDataType.Float, soluong, ParamDirection.Input, True)
        _database.TruyenThamSo("@Amount_Last", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@TongThuePhaiTra", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@TongTienThanhToan", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@DonGia_ThueNK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_ThueNK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_SauThue_NK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_SauThue_Tong", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_TienThue", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@DonGia_TienThue_NK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_TienThue_NK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@TongTien_DaTra", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_GiamGiaThue", SqlDataType.Float, Phim_giam_gia, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_Phaitra", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_NK_GiamGia_Thue", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_NK_Phaitra", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_TraTruoc", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_QuaHanTT", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@TongTienGiam", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@TyleThue", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@TyleThue_NK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_GiamTru_NK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@TongGiamTru_SauThue_NK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@Amount_ChietKhau_NK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@Amount_ChietKhau_SauThue_NK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@Amount_GiamTru_SauThue_NK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_NK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_SauGiamGia_CK_Thue_NK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_NK_GiamTru", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@Amount_ChietKhau", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@Amount_GiamTru", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_NK_ChietKhau", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@Amount_ChietKhau_SauThue", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@Amount_GiamTru_SauThue", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_SauThue_NK_GiamTru", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_Thue", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_ChietKhau_NK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@DonGia_GiamTru", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@DonGia_GiamGia_NK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@DonGia_GiamTru_NK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_GiamGia_NK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@Amount_GiamGia_SauThue_NK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@Amount_NK", SqlDataType.Float, Val(Phim_giam_gia), ParamDirection.Input, True)
        _database.TruyenThamSo("@TienThue_NK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_GiamGia_SauThue_NK", SqlDataType.Float, 0, ParamDirection.Input, True)
        ' Commas are stripped before Val, so "1,250,000" sends 1250000; without the Replace, Val
        ' would stop at the first comma and send 1.
        _database.TruyenThamSo("@ThanhTien_ChietKhau_SauThue", SqlDataType.Float, Val(Replace(_volumeBox.Text, ",", "")), ParamDirection.Input, True)
        _database.TruyenThamSo("@DonGia_GiamTru_SauThue", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_GiamTru_SauThue", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_NK_ChietKhau_SauThue", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@DonGia_ChietKhau_NK", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_Truoc", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@Amount_GiamGia_NK_SauThue", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@Amount_GiamGia", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@TienThueGiamGia", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@TienThueGiamGia_NK", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@KeyID_item", SqlDataType.Int, AppSettings.UserId, ParamDirection.Input, True)
        ' Formatted with the same AppSettings.DateFormat as @InvoiceDate, so both dates keep only
        ' what that pattern prints.
        _database.TruyenThamSo("@DueDay", SqlDataType.DateTime, Format(dtpNgayXuatKho.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _database.TruyenThamSo("@KeyID_Group", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.TruyenThamSo("@Content", SqlDataType.VarChar, "", ParamDirection.Input, True)
        ' Trim drops leading and trailing spaces only, so "  A01 " is sent as "A01".
        _database.TruyenThamSo("@KeyID_Tax", SqlDataType.VarChar, Trim(_nameBox.Text), ParamDirection.Input, True)
        _database.TruyenThamSo("@KeyID_Unit", SqlDataType.VarChar, Trim(_descriptionBox.Text), ParamDirection.Input, True)
        _database.TruyenThamSo("@DeliveryVoucher", SqlDataType.Float, Val(_priceBox.Text), ParamDirection.Input, True)
        _database.TruyenThamSo("@Address", SqlDataType.VarChar, Trim(txtKetThuc.Text), ParamDirection.Input, True)
        _database.TruyenThamSo("@KeyID_Currency", SqlDataType.Int, Val(_branchLookUp.EditValue), ParamDirection.Input, True)
        _database.TruyenThamSo("@KeyID_CustomerInvoice", SqlDataType.Int, _customerLookUp.EditValue, ParamDirection.Input, True)
        _database.TruyenThamSo("@Import_Day", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.TruyenThamSo("@Status_Day", SqlDataType.NVarChar, "", ParamDirection.Input, True)
        _database.TruyenThamSo("@Content_Edit", SqlDataType.NVarChar, Trim(txtGhiChu.Text), ParamDirection.Input, True)
        ' Machine name, local time to the second and user name stamp the row; InsertDetail and
        ' InsertHistory send the same three parameters.
        _database.TruyenThamSo("@Engine_ID", SqlDataType.VarChar, My.Computer.Name, ParamDirection.Input, True)
        _database.TruyenThamSo("@DateAdd", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        _database.TruyenThamSo("@KeyID_Translate", SqlDataType.VarChar, AppSettings.UserName, ParamDirection.Input, True)
        _database.TruyenThamSo("@Shift_day", SqlDataType.VarChar, Trim(_customerLookUp.Text), ParamDirection.Input, True)
        ' Only the first grid row's GiamGia decides which three discount parameters are added; a
        ' value matching none of the three cases adds none of them, and the procedure gets a
        ' different parameter set in each mode.
        Select Case gvDonHang.GetRowCellValue(0, "GiamGia")
            ' An empty mode routes Phim_giam_gia to @ThanhTien_GiamGia_SauThue and sends 0 to
            ' @ThanhTien_GiamGia.
            Case ""
                _database.TruyenThamSo("@ThanhTien_GiamGia", SqlDataType.Float, 0, ParamDirection.Input, True)
                _database.TruyenThamSo("@ThanhTien_GiamGia_SauThue", SqlDataType.Float, Val(Phim_giam_gia), ParamDirection.Input, True)
                _database.TruyenThamSo("@DonGia_GiamGia_SauThue", SqlDataType.Float, 0, ParamDirection.Input, True)
            ' Mode "Chiết Khấu %" routes Phim_giam_gia to @ThanhTien_GiamGia instead.
            Case "Chiết Khấu %"
                _database.TruyenThamSo("@ThanhTien_GiamGia", SqlDataType.Float, Val(Phim_giam_gia), ParamDirection.Input, True)
                _database.TruyenThamSo("@ThanhTien_GiamGia_SauThue", SqlDataType.Float, 0, ParamDirection.Input, True)
                _database.TruyenThamSo("@DonGia_ChietKhau_SauThue", SqlDataType.Float, 0, ParamDirection.Input, True)
            ' Mode "Giảm Tiền" routes Phim_giam_gia to @ThanhTien_GiamTru and adds the
            ' @DonGia_ChietKhau and @ThanhTien_ChietKhau parameters that the other modes omit.
            Case "Giảm Tiền"
                _database.TruyenThamSo("@DonGia_ChietKhau", SqlDataType.Float, 0, ParamDirection.Input, True)
                _database.TruyenThamSo("@ThanhTien_ChietKhau", SqlDataType.Float, 0, ParamDirection.Input, True)
                _database.TruyenThamSo("@ThanhTien_GiamTru", SqlDataType.Float, Val(Phim_giam_gia), ParamDirection.Input, True)
        End Select
        ' Totals come back from the display text boxes at save time, so whatever those boxes show
        ' is what is stored.
        _database.TruyenThamSo("@TongChietKhau", SqlDataType.Float, Val(txtThanhTienSauThue_GiamGia_SauThue.Text), ParamDirection.Input, True)
        _database.TruyenThamSo("@TongGiamTru", SqlDataType.Float, Val(txtThanhTienSauThue.Text), ParamDirection.Input, True)
        _database.TruyenThamSo("@View_ThanhTien", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@View_ThueGTGT", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@View_TongTienThue", SqlDataType.Float, Val(txtThanhTien_GiamGia_SauThue.Text), ParamDirection.Input, True)
        _database.TruyenThamSo("@View_PhaiTra", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@Keyid_FactTax", SqlDataType.VarChar, "Sale", ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien_Sale_Order", SqlDataType.Float, 0, ParamDirection.Input, True)
        ' Runs the procedure; everything below works with rows linked to the id read next.
        _database.ThucThiPhuongThuc()

        ' The id used as the order's parent comes from PRICE_LIST for the number in _regionLabel
        ' and is parked in Label2.Text, which the line updates, the serial update and InsertDetail
        ' all read back.
        strSQL = "SELECT TOP (1) ID_Price FROM dbo.PRICE_LIST WHERE KeyID_Kho = " & Val(_regionLabel.Text)
        Label2.Text = CStr(_database.ThucThiQuery(strSQL))

        ' Each grid row with ID_PRODUCTS above zero is attached to the order; STT is the row's
        ' grid position plus one, so skipped rows still use up a number (if row 1 is skipped, row
        ' 2 gets STT 3).
        For i As Integer = 0 To gvDonHang.RowCount - 1
            If gvDonHang.GetRowCellValue(i, "ID_PRODUCTS") > 0 Then
                ' The SalesOrderItem row is found by the grid's MaHang value, and its parent,
                ' partner, unit and STT are overwritten.
                strSQL = "UPDATE dbo.SalesOrderItem SET PARENTID_SalesOrder = " & Val(Label2.Text) & ", KeyID_Partner = " & lkpKhachHang.EditValue & ", Unit = '" & AppSettings.UnitCode & "'" & ", STT = " & (i + 1) & "" & " WHERE KeyID = " & Val(gvDonHang.GetRowCellValue(i, "MaHang"))
                _database.ThucThiSQL(strSQL)
            End If
        Next

        ' Builds the inside of an IN list: serials A and B give "A','B", which the wrapping quotes
        ' turn into ('A','B'); each serial passes through SqlText first.
        Dim dsSerial As String = ""
        For j As Integer = 0 To gvDonHang.RowCount - 1
            ' Rows with no serial are left out, so the list holds only filled serials in grid
            ' order.
            If gvDonHang.GetRowCellValue(j, "Serial") <> "" Then
                If dsSerial <> "" Then
                    dsSerial = dsSerial & "','" & SqlText(gvDonHang.GetRowCellValue(j, "Serial"))
                Else
                    dsSerial = SqlText(gvDonHang.GetRowCellValue(j, "Serial"))
                End If
            End If
        Next
        ' Status is set only on serial rows that also belong to the id in Label2, so matching
        ' serials under another order are untouched.
        strSQL = "UPDATE dbo.ProductSerial SET Status = 1 WHERE Serial IN ('" & dsSerial & "') AND PARENTID_SalesOrder = " & Val(Label2.Text)
        _database.ThucThiSQL(strSQL)

        ' CInt(Val(...)) rounds the id to the nearest integer, with halves going to the even
        ' number: "12.6" becomes 13 and "12.5" becomes 12.
        InsertDetail(CInt(Val(Label2.Text)), idNgayTon, CInt(_customerLookUp.EditValue), AppSettings.StoreId, idPhieu)

    End Sub

    ''' <summary>
    ''' Adds one Invoice_Import row: it first picks the next ID_Y_Kien number, then calls
    ''' spd_Invoice_Import_Add with Gia as the import price, the price and the line total.
    ''' </summary>
    Public Sub InsertDetail(ByVal idph As Integer, ByVal kh1 As Integer, ByVal kh2 As Integer, ByVal idcb As Integer, ByVal Gia As Double)
        Dim t As Integer = 0

        ' Next number is the largest ID_Y_Kien for this account, user and AppSettings date window
        ' plus one; ISNULL makes the first one 1, and existing values 1, 2 and 5 give 6.
        strSQL = "SELECT ISNULL(MAX(ID_Y_Kien), 0) + 1 FROM dbo.Invoice_Import WHERE ID_TK_No = " & kh1 & " AND ThoiGian >= '" & Format(AppSettings.FromDate, "yyyy-MM-dd") & "' AND ThoiGian <= '" & Format(AppSettings.ToDate, "yyyy-MM-dd") & "' AND KeyID_User = " & AppSettings.UserId
        t = CInt(_database.ThucThiQuery(strSQL))

        _database.TruyenPhuongThuc("spd_Invoice_Import_Add", CommandKind.StoredProcedure)
        ' @ThoiGian and @NgayLap both take the same _datePicker date.
        _database.TruyenThamSo("@ThoiGian", SqlDataType.DateTime, Format(_datePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _database.TruyenThamSo("@NgayLap", SqlDataType.DateTime, Format(_datePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _database.TruyenThamSo("@ID_TK_No", SqlDataType.Int, kh1, ParamDirection.Input, True)
        _database.TruyenThamSo("@ID_Y_Kien", SqlDataType.Int, t, ParamDirection.Input, True)
        _database.TruyenThamSo("@ID_Phieu", SqlDataType.Int, idph, ParamDirection.Input, True)
        _database.TruyenThamSo("@Gia_Nhap", SqlDataType.Float, Gia, ParamDirection.Input, True)
        _database.TruyenThamSo("@ID_TK_Co", SqlDataType.Int, kh2, ParamDirection.Input, True)
        _database.TruyenThamSo("@Gia", SqlDataType.Float, Gia, ParamDirection.Input, True)
        _database.TruyenThamSo("@ID_Phieu_NoiBo", SqlDataType.Int, idcb, ParamDirection.Input, True)
        _database.TruyenThamSo("@Thanh_Tien", SqlDataType.Float, Gia, ParamDirection.Input, True)
        ' Description joins customer text, trimmed order number and category text with " - "
        ' between them.
        _database.TruyenThamSo("@Noi_Dung", SqlDataType.VarChar, _customerLookUp.Text & " - " & Trim(txtSoDonHang.Text) & " - " & _categoryLookUp.Text, ParamDirection.Input, True)
        _database.TruyenThamSo("@Noi_Dung_Khac", SqlDataType.VarChar, "", ParamDirection.Input, True)
        ' Joined without a separator, so customer "KH01" and order "123" give "KH01123".
        _database.TruyenThamSo("@Ma_Doi_Tuong", SqlDataType.VarChar, _customerLookUp.Text & txtSoDonHang.Text, ParamDirection.Input, True)
        _database.TruyenThamSo("@TT", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ID_Kho", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@Engine_ID", SqlDataType.VarChar, My.Computer.Name, ParamDirection.Input, True)
        _database.TruyenThamSo("@DateAdd", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        _database.TruyenThamSo("@KeyID_Translate", SqlDataType.VarChar, AppSettings.UserName, ParamDirection.Input, True)
        _database.TruyenThamSo("@ID_ctrinh", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.TruyenThamSo("@GhiChu", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.TruyenThamSo("@ID_User", SqlDataType.Int, AppSettings.UserId, ParamDirection.Input, True)
        _database.TruyenThamSo("@ID_Meeting", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.ThucThiPhuongThuc()

    End Sub

    ''' <summary>
    ''' Books one item line out of stock: it resolves warehouse and unit from the selected channel,
    ''' finds the product row, calls ExecuteSaveProcedure, adds a PhieuKho_ChiTiet line marked
    ''' "XUAT", copies the amount to the order line, and rewrites the DienGiai of the matching
    ''' PhieuKho row.
    ''' </summary>
    Public Sub ApplyItemLine(ByVal idChiTiet As Integer, ByVal maPhieu As Integer, ByVal loaiPhieu As String, ByVal maHang As String, ByVal ghiChu As String)
        ' LoaiKenh is read from ds.Tables(0) at the combo's selected index, relying on the combo
        ' and table being in the same order.
        Dim loai As Object = ds.Tables(0).Rows(cbKenh.SelectedIndex)("LoaiKenh")
        Dim idKho As Integer = 0
        Dim idDonVi As Integer = 0
        Dim idKenh As Integer = 0
        ' Channel types 4, 12 and 32 take the channel's KeyID_Kho and type 13 its KeyID_KhoNhan;
        ' any other type leaves warehouse, unit and channel at 0, so the product lookup below runs
        ' with KeyID_Kho = 0.
        If loai = 4 OrElse loai = 12 OrElse loai = 32 Then
            strSQL = "SELECT KeyID_Kho FROM dbo.Kenh WHERE KeyID = " & cbKenh.SelectedValue
            idKho = CInt(_database.ThucThiQuery(strSQL))
            idDonVi = CInt(_unitLookup.EditValue)
            idKenh = CInt(cbKenh.SelectedValue)
        ElseIf loai = 13 Then
            strSQL = "SELECT KeyID_KhoNhan FROM dbo.Kenh WHERE KeyID = " & cbKenh.SelectedValue
            idKho = CInt(_database.ThucThiQuery(strSQL))
            idDonVi = CInt(_unitLookup.EditValue)
            idKenh = CInt(cbKenh.SelectedValue)
        End If
        Dim idHang As Integer = 0
        ' The product row is matched by warehouse and product code; the code goes through SqlText
        ' so an apostrophe in it is doubled inside the literal.
        strSQL = "SELECT KeyID FROM dbo.HangHoa WHERE KeyID_Kho = " & idKho & " AND KeyID_Product = '" & SqlText(maHang) & "'"
        idHang = CInt(_database.ThucThiQuery(strSQL))
        ' The MAX(KeyID) query below sees whatever PhieuKho rows exist once this call returns, so
        ' it has to follow it.
        ExecuteSaveProcedure(idKho, idDonVi, idKenh, idHang, idChiTiet, ghiChu, Val(_amountBox.Text))
        ' Takes the newest PhieuKho key for this warehouse, product, user id, machine name and
        ' user name, which is the row the detail line is attached to.
        strSQL = "SELECT MAX(KeyID) FROM dbo.PhieuKho WHERE KeyID_Kho = " & idKho & " AND KeyID_HangHoa = " & idHang & " AND KeyID_User = " & AppSettings.UserId & " AND Engine_ID = '" & SqlText(My.Computer.Name) & "' AND UserName = '" & SqlText(AppSettings.UserName) & "'"
        Dim idPhieuKho As Integer = CInt(_database.ThucThiQuery(strSQL))

        ' KeyID 0, Status 0 and Loai "XUAT" are fixed; only the line, slip, warehouse and quantity
        ' vary per call.
        _database.TruyenPhuongThuc("spd_PhieuKho_ChiTiet_Add", CommandKind.StoredProcedure)
        _database.TruyenThamSo("@KeyID", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@KeyID_ChiTiet", SqlDataType.Int, idChiTiet, ParamDirection.Input, True)
        _database.TruyenThamSo("@KeyID_PhieuKho", SqlDataType.Int, idPhieuKho, ParamDirection.Input, True)
        _database.TruyenThamSo("@KeyID_Kho", SqlDataType.Int, idKho, ParamDirection.Input, True)
        _database.TruyenThamSo("@KeyID_Block", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@SoLuong", SqlDataType.Float, Val(_amountBox.Text), ParamDirection.Input, True)
        _database.TruyenThamSo("@Status", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@Loai", SqlDataType.VarChar, "XUAT", ParamDirection.Input, True)
        _database.TruyenThamSo("@GhiChu", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.ThucThiPhuongThuc()

        ' Shipped and remaining quantities are both set to the same _amountBox value, replacing
        ' what the line held before.
        strSQL = "UPDATE dbo.SalesOrderItem SET SoLuong_Xuat = " & Val(_amountBox.Text) & ", SoLuong_Con = " & Val(_amountBox.Text) & " WHERE KeyID = " & idChiTiet
        _database.ThucThiSQL(strSQL)

        ' The row that gets the description is found by channel, maPhieu and line id, separately
        ' from the slip found above.
        strSQL = "SELECT KeyID FROM dbo.PhieuKho WHERE KeyID_Kenh = " & cbKenh.SelectedValue & " AND KeyID_Phieu = " & maPhieu & " AND KeyID_ChiTiet = " & idChiTiet
        Dim idDong As Integer = CInt(_database.ThucThiQuery(strSQL))
        Dim dienGiai As String = ""
        Dim dsChiTiet As DataSet = New DataSet
        ' Ordered by KeyID so the description lists detail lines in key order.
        strSQL = "SELECT * FROM dbo.PhieuKho_ChiTiet WHERE KeyID_ChiTiet = " & idChiTiet & " ORDER BY KeyID"
        _database.LayDuLieu(strSQL, dsChiTiet)
        ' The first row starts the text and later rows append to it: price type 0 adds "; code x
        ' quantity cái", other types add ", code x unit price (note)". Rows (A, 2, type 0) then
        ' (B, 5000, note X, type 1) give "A x 2 cái, B x 5000 (X)"; with no rows the text stays
        ' empty.
        For k As Integer = 0 To dsChiTiet.Tables(0).Rows.Count - 1
            If k <> 0 Then
                If dsChiTiet.Tables(0).Rows(k)("LoaiGia") = 0 Then
                    dienGiai = dienGiai & "; " & dsChiTiet.Tables(0).Rows(k)("MaHang") & " x " & dsChiTiet.Tables(0).Rows(k)("SoLuong") & " cái"
                Else
                    dienGiai = dienGiai & ", " & dsChiTiet.Tables(0).Rows(k)("MaHang") & " x " & dsChiTiet.Tables(0).Rows(k)("DonGia") & " (" & dsChiTiet.Tables(0).Rows(k)("GhiChu") & ")"
                End If
            Else
                If dsChiTiet.Tables(0).Rows(k)("LoaiGia") = 0 Then
                    dienGiai = dsChiTiet.Tables(0).Rows(k)("MaHang") & " x " & dsChiTiet.Tables(0).Rows(k)("SoLuong") & " cái"
                Else
                    dienGiai = dsChiTiet.Tables(0).Rows(k)("MaHang") & " x " & dsChiTiet.Tables(0).Rows(k)("DonGia") & " (" & dsChiTiet.Tables(0).Rows(k)("GhiChu") & ")"
                End If
            End If
        Next
        ' The N prefix makes the literal Unicode, so text such as " cái" and notes keep their
        ' characters; SqlText doubles any apostrophes.
        strSQL = "UPDATE dbo.PhieuKho SET DienGiai = N'" & SqlText(dienGiai) & "' WHERE KeyID = " & idDong
        _database.ThucThiSQL(strSQL)

    End Sub

    ''' <summary>
    ''' Records a storeroom transfer through spd_Bill_Change_Storeroom after calling BuildQuery; the
    ''' ngay text serves as both bill date and entry date, and also as the approval date when
    ''' approval is automatic.
    ''' </summary>
    Public Sub InsertHistory(ByVal idph As Integer, ByVal kk1 As Integer, ByVal kk2 As Integer, ByVal idc As Integer, ByVal idKhoNhan As Integer, ByVal ngay As String)
        BuildQuery()
        _database.TruyenPhuongThuc("spd_Bill_Change_Storeroom", CommandKind.StoredProcedure)
        _database.TruyenThamSo("@DateBill", SqlDataType.DateTime, ngay, ParamDirection.Input, True)
        _database.TruyenThamSo("@Date", SqlDataType.DateTime, ngay, ParamDirection.Input, True)
        _database.TruyenThamSo("@ID_Phieu", SqlDataType.Int, idph, ParamDirection.Input, True)
        _database.TruyenThamSo("@ID_Product", SqlDataType.Int, idc, ParamDirection.Input, True)
        _database.TruyenThamSo("@Date_Pay", SqlDataType.Int, 0, ParamDirection.Input, True)
        ' The _codeTextBox value is sent as quantity, price and amount alike (@So_Luong, @Gia,
        ' @ThanhTien).
        _database.TruyenThamSo("@So_Luong", SqlDataType.Float, Val(_codeTextBox.Text), ParamDirection.Input, True)
        _database.TruyenThamSo("@Kho", SqlDataType.Int, kk1, ParamDirection.Input, True)
        _database.TruyenThamSo("@Gia", SqlDataType.Float, Val(_codeTextBox.Text), ParamDirection.Input, True)
        _database.TruyenThamSo("@Kho2", SqlDataType.Int, kk2, ParamDirection.Input, True)
        _database.TruyenThamSo("@Content", SqlDataType.VarChar, _formulaText, ParamDirection.Input, True)
        _database.TruyenThamSo("@ID_Class", SqlDataType.VarChar, Trim(_descriptionBox2.Text), ParamDirection.Input, True)
        ' idc goes both to @ID_Product as an integer and to @ID_Meeting as text.
        _database.TruyenThamSo("@ID_Meeting", SqlDataType.VarChar, idc, ParamDirection.Input, True)
        _database.TruyenThamSo("@TT", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@TP", SqlDataType.Int, idKhoNhan, ParamDirection.Input, True)
        _database.TruyenThamSo("@Loai", SqlDataType.VarChar, "CK", ParamDirection.Input, True)
        _database.TruyenThamSo("@ThanhTien", SqlDataType.Float, Val(_codeTextBox.Text), ParamDirection.Input, True)
        _database.TruyenThamSo("@ThueVAT", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ChietKhau", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@SoHoaDon", SqlDataType.VarChar, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@Status", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@Huy", SqlDataType.Int, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@GhiChu", SqlDataType.VarChar, "", ParamDirection.Input, True)
        ' With StatusMode "1" the transfer is stored as "Đã duyệt" with the approval date set to
        ' ngay; any other mode stores "Chờ duyệt" and a null approval date.
        If AppSettings.StatusMode = "1" Then
            _database.TruyenThamSo("@TrangThai", SqlDataType.VarChar, "Đã duyệt", ParamDirection.Input, True)
            _database.TruyenThamSo("@NgayDuyet", SqlDataType.DateTime, ngay, ParamDirection.Input, True)
        Else
            _database.TruyenThamSo("@TrangThai", SqlDataType.VarChar, "Chờ duyệt", ParamDirection.Input, True)
            _database.TruyenThamSo("@NgayDuyet", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        _database.TruyenThamSo("@Engine_ID", SqlDataType.VarChar, My.Computer.Name, ParamDirection.Input, True)
        _database.TruyenThamSo("@DateAdd", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        _database.TruyenThamSo("@KeyID_Translate", SqlDataType.VarChar, AppSettings.UserName, ParamDirection.Input, True)
        _database.TruyenThamSo("@Sale_Outside", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.TruyenThamSo("@ID_Require", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.TruyenThamSo("@KeyID_item", SqlDataType.Int, AppSettings.UserId, ParamDirection.Input, True)
        _database.TruyenThamSo("@ID_Sale", SqlDataType.VarChar, "KHO", ParamDirection.Input, True)
        _database.TruyenThamSo("@PhiVanChuyen", SqlDataType.Float, 0, ParamDirection.Input, True)
        _database.TruyenThamSo("@ID_ctrinh", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _database.ThucThiPhuongThuc()

    End Sub

    ''' <summary>
    ''' Turns a value into text for building SQL literals: Nothing and DBNull become empty text, and
    ''' each apostrophe is doubled, so "it's" becomes "it''s" and the literal keeps its closing
    ''' quote.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

#End Region

End Class

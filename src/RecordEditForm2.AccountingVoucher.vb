Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class RecordEditForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form controls are read directly when parameters and statements are built, so each value is
    ''' whatever the control holds at save time. Numeric text goes through Val, which stops at the
    ''' first character it cannot parse: "1200abc" gives 1200, "abc" gives 0, and "1200,50" gives
    ''' 1200 because Val reads only a period as the decimal point.
    ''' </summary>
    Friend Txt_SOTIEN As System.Windows.Forms.TextBox
    Friend TxtTgian As System.Windows.Forms.TextBox
    Friend CbxDV As System.Windows.Forms.ComboBox
    Friend Txt_DonGia As System.Windows.Forms.TextBox
    Friend Txt_NDung As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the detail rows. InsertGridRow reads cells by field name through a row handle, so each
    ''' field name used below must exist in the grid's data source.
    ''' </summary>
    Friend GV_DuLieu As GridView
    ''' <summary>
    ''' EditValue is always passed through Val before being sent, so a non-numeric selection reaches
    ''' the database as 0.
    ''' </summary>
    Friend Txt_Ma As LookUpEdit
    Friend Txt_TenDV As System.Windows.Forms.TextBox
    Friend txtsthuc As System.Windows.Forms.TextBox

    Public Sub InsertGridRow(ByVal recordId As Integer, ByVal rowHandle As Integer)
        ' MA is compared to True under late binding, so a cell whose value converts to False skips
        ' the row entirely.
        If GV_DuLieu.GetRowCellValue(rowHandle, "MA") = True Then
            ' SetCommand starts the command, the Add calls that follow attach its parameters, and
            ' ExecNonQuery runs it. The sequence has to stay in this order.
            _database.SetCommand("chitieu_sp_dmnhanh_them", CommandKind.StoredProcedure)
            _database.Add("@MA_DN", SqlDataType.int, recordId, ParamDirection.Input, True)
            _database.Add("@MA_NH", SqlDataType.int, AppSettings.Ma_Nhanh, ParamDirection.Input, True)
            _database.Add("@SOLUONG", SqlDataType.float, 1, ParamDirection.Input, True)
            _database.Add("@TENTS", SqlDataType.varchar, "", ParamDirection.Input, True)
            _database.Add("@GIA_TRI", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@MA", SqlDataType.varchar, "", ParamDirection.Input, True)
            _database.Add("@TIGIA", SqlDataType.float, 0, ParamDirection.Input, True)
            ' @GIAVNGOC and @THANHTIEN both receive the row's THANHTIEN value through Val. A cell
            ' holding 1500.5 gives 1500.5 for both, and an empty string gives 0.
            _database.Add("@GIAVNGOC", SqlDataType.float, Val(GV_DuLieu.GetRowCellValue(rowHandle, "THANHTIEN")), ParamDirection.Input, True)
            _database.Add("@MA_CHA", SqlDataType.varchar, "", ParamDirection.Input, True)
            _database.Add("@TINH_CHAT", SqlDataType.varchar, "", ParamDirection.Input, True)
            _database.Add("@GHI_CHU", SqlDataType.img, DBNull.Value, ParamDirection.Input, True)
            _database.Add("@TRANGTHAI", SqlDataType.int, Val(GV_DuLieu.GetRowCellValue(rowHandle, "TRANGTHAI")), ParamDirection.Input, True)
            _database.Add("@SAPXEP", SqlDataType.int, Val(GV_DuLieu.GetRowCellValue(rowHandle, "SAPXEP")), ParamDirection.Input, True)
            _database.Add("@STATUS", SqlDataType.int, 0, ParamDirection.Input, True)
            _database.Add("@SOLUONGTON", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@THANHTIEN", SqlDataType.float, Val(GV_DuLieu.GetRowCellValue(rowHandle, "THANHTIEN")), ParamDirection.Input, True)
            _database.Add("@CUOKYTRC", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@KHACH_THUE", SqlDataType.float, 0, ParamDirection.Input, True)
            ' @CHON_DONVI comes from the combo box rather than the grid row, so every row inserted
            ' during one save gets the same unit.
            _database.Add("@CHON_DONVI", SqlDataType.int, CbxDV.SelectedValue, ParamDirection.Input, True)
            _database.Add("@THUE", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@THU", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@CKLK", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@CHE_BAO_HIEM", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@CKNS", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@KHAC", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@CSPGC", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@LUYKE_NH", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@LUYKE_TREN_NH", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@HIEN_VAT", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@TT_XL", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@GIA_TRI_CC", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@SO_OTO_VBQPPL", SqlDataType.varchar, "", ParamDirection.Input, True)
            _database.Add("@TUDAT", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@NGHIEPVU_XL", SqlDataType.float, 0, ParamDirection.Input, True)
            ' TEN_DONVI and PHUONG_TIEN fall back to an empty string when the cell is Nothing. IIf
            ' evaluates both branches, so GetRowCellValue runs twice here in either case.
            _database.Add("@TEN_DV", SqlDataType.varchar, IIf(GV_DuLieu.GetRowCellValue(rowHandle, "TEN_DONVI") Is Nothing, "", GV_DuLieu.GetRowCellValue(rowHandle, "TEN_DONVI")), ParamDirection.Input, True)
            _database.Add("@SO_HIEU_PHUONG_TIEN", SqlDataType.varchar, IIf(GV_DuLieu.GetRowCellValue(rowHandle, "PHUONG_TIEN") Is Nothing, "", GV_DuLieu.GetRowCellValue(rowHandle, "PHUONG_TIEN")), ParamDirection.Input, True)
            _database.Add("@ID_CHAR", SqlDataType.varchar, "", ParamDirection.Input, True)
            _database.Add("@GHI_CHU_XE", SqlDataType.varchar, "", ParamDirection.Input, True)
            _database.Add("@TIEN_NGOAI_TE", SqlDataType.varchar, "", ParamDirection.Input, True)
            _database.Add("@TICH_HOP", SqlDataType.varchar, "", ParamDirection.Input, True)
            _database.Add("@HS_TAI_XE", SqlDataType.varchar, "", ParamDirection.Input, True)
            _database.Add("@KHOA_CT", SqlDataType.varchar, "", ParamDirection.Input, True)
            ' BH_TAI and BH_TRUC_TIEP are converted with Val. A cell of "250" gives 250, and
            ' non-numeric text gives 0.
            _database.Add("@THUBAOLANH_T1", SqlDataType.float, Val(GV_DuLieu.GetRowCellValue(rowHandle, "BH_TAI")), ParamDirection.Input, True)
            _database.Add("@THUBAOLANH_T2", SqlDataType.float, Val(GV_DuLieu.GetRowCellValue(rowHandle, "BH_TRUC_TIEP")), ParamDirection.Input, True)
            ' These four cells (TAI_CHINH, PHITRACHTSME, CHON_DON_VI, LoaiTien) default to 0 when
            ' Nothing. Otherwise the raw cell object is passed without the Val conversion used for
            ' the columns above.
            _database.Add("@CHE_BAO_HIEM_T1", SqlDataType.float, IIf(GV_DuLieu.GetRowCellValue(rowHandle, "TAI_CHINH") Is Nothing, 0, GV_DuLieu.GetRowCellValue(rowHandle, "TAI_CHINH")), ParamDirection.Input, True)
            _database.Add("@TUKT", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@CHE_BAO_HIEM_T2", SqlDataType.float, IIf(GV_DuLieu.GetRowCellValue(rowHandle, "PHITRACHTSME") Is Nothing, 0, GV_DuLieu.GetRowCellValue(rowHandle, "PHITRACHTSME")), ParamDirection.Input, True)
            _database.Add("@LUONG_T3", SqlDataType.float, IIf(GV_DuLieu.GetRowCellValue(rowHandle, "CHON_DON_VI") Is Nothing, 0, GV_DuLieu.GetRowCellValue(rowHandle, "CHON_DON_VI")), ParamDirection.Input, True)
            _database.Add("@CK_LUONG_T3", SqlDataType.float, IIf(GV_DuLieu.GetRowCellValue(rowHandle, "LoaiTien") Is Nothing, 0, GV_DuLieu.GetRowCellValue(rowHandle, "LoaiTien")), ParamDirection.Input, True)
            _database.Add("@HIEN_QT", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@CHUYEN_QT", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@GHI_CHU_SL", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@THU_HOI", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@CHECK2", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@TALAM", SqlDataType.varchar, "", ParamDirection.Input, True)
            _database.Add("@HD_THAM_DINH", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@THUBAOLANH_T3", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@LENHCHI_T1", SqlDataType.varchar, "", ParamDirection.Input, True)
            _database.Add("@LENHCHI_T2", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@DTDIBAOTRI_T1", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.Add("@TEN_PHUONG_TIEN", SqlDataType.int, 0, ParamDirection.Input, True)
            ' Runs once for each qualifying row handle passed in.
            _database.ExecNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' Writes the header through sp_updatechungtu. It first looks up CTKT_MA_DVCS from a chungtu
    ''' row matching recordId, documentKey and the working year AppSettings.NAMLV, and passes that
    ''' unit back. After the update it reads a scalar into _countFirst, which SaveChanges later uses
    ''' to choose its header statement. A positive PaidBox amount also creates the summary voucher
    ''' through InsertSummary.
    ''' </summary>
    Public Sub SaveHeader(ByVal typeId As Integer, ByVal recordId As Integer, ByVal documentNo As String, ByVal documentKey As String)
        Dim Dv As Integer = 0
        ' documentKey has each single quote doubled, so a key such as O'B stays inside the SQL
        ' literal as O''B. recordId and NAMLV are inserted through CStr.
        _commandText = "SELECT CTKT_MA_DVCS FROM dbo.chungtu WHERE 
    ( CTKT_MA_DVQHNS = N'" & CStr(recordId) & "' ) AND (CTKT_SO_CHUNG_TU = '" & Replace(documentKey, "'", "''") & "')" & _
      "   AND (CTKT_MA_CTMT = " & CStr(AppSettings.NAMLV) & ")"
        ' The unit found here is reused as @CTKT_MA_DVCS below.
        Dv = CInt(_database.ReturnValue(_commandText))

        _database.SetCommand("sp_updatechungtu", CommandKind.StoredProcedure)
        ' Both date parameters take the picker date formatted with AppSettings.Ngay_Thang_Nam and
        ' are typed DateTime. The format string must therefore produce text the database accepts
        ' as a date.
        _database.Add("@CTKT_MA_DVQHNS", SqlDataType.DateTime, Format(DatePicker.Value, AppSettings.Ngay_Thang_Nam), ParamDirection.Input, True)
        _database.Add("@CTKT_NGAY_CHUNG_TU", SqlDataType.DateTime, Format(DatePicker.Value, AppSettings.Ngay_Thang_Nam), ParamDirection.Input, True)
        _database.Add("@CTKT_MA_CTMT", SqlDataType.int, recordId, ParamDirection.Input, True)
        _database.Add("@CTKT_MA_DVCS", SqlDataType.int, Dv, ParamDirection.Input, True)
        _database.Add("", SqlDataType.int, typeId, ParamDirection.Input, True)
        ' @CTKT_QUY and @CTKT_NGUON both carry BaseAmount through Val. For "1200.50", both get
        ' 1200.5.
        _database.Add("@CTKT_QUY", SqlDataType.float, Val(BaseAmount.Text), ParamDirection.Input, True)
        _database.Add("@CTKT_MA_MUC", SqlDataType.int, Val(Txt_Ma.EditValue), ParamDirection.Input, True)
        _database.Add("@CTKT_NGUON", SqlDataType.float, Val(BaseAmount.Text), ParamDirection.Input, True)
        _database.Add("@CTKT_MA_HIEU_TS", SqlDataType.int, AppSettings.Gia_tri_setting, ParamDirection.Input, True)
        _database.Add("@CTKT_DOI_TUONG", SqlDataType.float, Val(TxtTgian.Text), ParamDirection.Input, True)
        _database.Add("@CTKT_TRUONG_TIEN", SqlDataType.varchar, Trim(Txt_DonGia.Text), ParamDirection.Input, True)
        _database.Add("@CTKT_TK_TL", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.Add("@CTKT_SO_CHUNG_TU", SqlDataType.varchar, documentNo, ParamDirection.Input, True)
        _database.Add("@CTKT_SO_CHI_TIET_CHUNG_TU", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.Add("@CTKT_SO_LOP_CHUNG_TU", SqlDataType.int, 0, ParamDirection.Input, True)
        ' The machine name, the current time and AppSettings.UsersName are stored with the header.
        ' The same three values are also written by InsertSummary.
        _database.Add("@CTKT_MA_KY_HIEU", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _database.Add("@CTKT_MA_CAP_CHUONG", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.Ngay_Thang_Nam & ""), ParamDirection.Input, True)
        _database.Add("@CTKT_MA_CONG_TAC", SqlDataType.varchar, AppSettings.UsersName, ParamDirection.Input, True)
        ' The content is the trimmed Txt_NDung text, three spaces, then the picker date in
        ' AppSettings.Ngay_Gio format.
        _database.Add("@CTKT_NOI_DUNG", SqlDataType.varchar, "" & Trim(Txt_NDung.Text) & "   " & Format(DatePicker.Value, AppSettings.Ngay_Gio), ParamDirection.Input, True)
        _database.Add("@CTKT_FLAG_PHAT_SINH", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.Add("@CTKT_KHO_BAC", SqlDataType.int, AppSettings.NAMLV, ParamDirection.Input, True)
        _database.Add("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.ExecNonQuery()
        ' The query is built from the working year, recordId and user name. Its scalar result is
        ' kept in _countFirst for SaveChanges.
        _commandText = "" & CStr(AppSettings.NAMLV) & "" & CStr(recordId) & "" & AppSettings.UsersName & ""
        _countFirst = CInt(_database.ReturnValue(_commandText))
        ' Only a positive amount triggers the summary, and Label14's text, through Val, supplies
        ' its type id. A PaidBox of "0" or non-numeric text writes nothing further.
        If Val(PaidBox.Text) > 0 Then
            InsertSummary(CInt(Val(Label14.Text)), documentNo, documentKey)
        End If
    End Sub

    Public Sub InsertSummary(ByVal typeId As Integer, ByVal documentNo As String, ByVal documentKey As String)
        ' The number is fetched before SetCommand. If GetNextDocumentNo throws, no new command has
        ' been started.
        Dim documentNumber As Integer = GetNextDocumentNo(_currentId)
        _database.SetCommand("", CommandKind.StoredProcedure)
        _database.Add("", SqlDataType.DateTime, Format(DatePicker.Value, AppSettings.Ngay_Thang_Nam), ParamDirection.Input, True)
        _database.Add("", SqlDataType.DateTime, Format(DatePicker.Value, AppSettings.Ngay_Thang_Nam), ParamDirection.Input, True)
        _database.Add("@CTKT_MA_CTMT", SqlDataType.int, _currentId, ParamDirection.Input, True)
        _database.Add("", SqlDataType.int, documentNumber, ParamDirection.Input, True)
        _database.Add("", SqlDataType.int, typeId, ParamDirection.Input, True)
        ' PaidBox feeds two amount parameters, and CountLabel feeds an int between them. For
        ' PaidBox "300" and CountLabel "2", the values sent are 300, 2 and 300.
        _database.Add("", SqlDataType.float, Val(PaidBox.Text), ParamDirection.Input, True)
        _database.Add("", SqlDataType.int, Val(CountLabel.Text), ParamDirection.Input, True)
        _database.Add("", SqlDataType.float, Val(PaidBox.Text), ParamDirection.Input, True)
        _database.Add("", SqlDataType.int, Val(Txt_Ma.EditValue), ParamDirection.Input, True)
        _database.Add("@CTKT_TRUONG_TIEN", SqlDataType.varchar, Trim(Txt_TenDV.Text), ParamDirection.Input, True)
        _database.Add("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.Add("@CTKT_SO_CHUNG_TU", SqlDataType.varchar, documentNumber, ParamDirection.Input, True)
        _database.Add("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.Add("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.Add("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' txtsthuc goes through Val, so empty text sends 0.
        _database.Add("", SqlDataType.float, Val(txtsthuc.Text), ParamDirection.Input, True)
        _database.Add("", SqlDataType.float, "", ParamDirection.Input, True)
        _database.Add("", SqlDataType.float, "", ParamDirection.Input, True)
        _database.Add("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.Add("", SqlDataType.int, "", ParamDirection.Input, True)
        _database.Add("", SqlDataType.int, "", ParamDirection.Input, True)
        _database.Add("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.Add("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.Add("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.Add("", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _database.Add("", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.Ngay_Thang_Nam & ""), ParamDirection.Input, True)
        _database.Add("@CTKT_MA_CONG_TAC", SqlDataType.varchar, AppSettings.UsersName, ParamDirection.Input, True)
        _database.Add("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The note text and the formatted date are joined with no separator, unlike the
        ' three-space gap used in the header content.
        _database.Add("", SqlDataType.varchar, "" & Trim(NoteTextBox.Text) & "" & Format(DatePicker.Value, AppSettings.Ngay_Gio), ParamDirection.Input, True)
        _database.Add("@CTKT_KHO_BAC", SqlDataType.int, AppSettings.NAMLV, ParamDirection.Input, True)
        _database.Add("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.Add("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.Add("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.ExecNonQuery()
        _commandText = "" & CStr(AppSettings.NAMLV) & "" & CStr(_currentId) & "" & AppSettings.UsersName & ""
        ' _countSecond is a field, so on a save that does not reach this line it keeps whatever
        ' value it held before.
        _countSecond = CInt(_database.ReturnValue(_commandText))
        ' Shows the newly taken document number to the user.
        MsgBox("" & CStr(documentNumber), MsgBoxStyle.Information, Nothing)
    End Sub

    ''' <summary>
    ''' Runs the full save. It writes parameters and rows first, then reconciles the summary voucher
    ''' with the number already stored. Next it picks the header statement by _countFirst, adds
    ''' account postings depending on the category and unit type, and finally runs a closing
    ''' statement that ties the collected ids together. The order matters because later steps read
    ''' fields such as _countFirst, _countSecond and _rowCountFirst.
    ''' </summary>
    Public Sub SaveChanges()
        ' These two calls run before any summary check. An exception from either stops the save
        ' before anything below executes.
        SaveRecordParameters()
        ProcessRows()
        Dim existingCount As Integer = 0
        _commandText = "" & CStr(Val(Label14.Text)) & "" & CStr(_currentId) & "" & AppSettings.MA_DVCS
        ' existingCount is the number of summary records found for this type, record and unit.
        ' When it is above 1 the save stops with a message, even though the two calls above have
        ' already run.
        existingCount = CInt(_database.ReturnValue(_commandText))
        If existingCount > 1 Then
            MsgBox("", MsgBoxStyle.Information, Nothing)
            Return
        End If
        If Val(PaidBox.Text) > 0 Then
            ' With a positive PaidBox there are two cases. If existingCount is 0, InsertSummary
            ' creates one summary, passing empty document arguments. If it is 1, the stored
            ' summary is updated by a statement built from the same form fields, with quotes
            ' doubled in text fields.
            Select Case existingCount
                Case 0
                    InsertSummary(CInt(Val(Label14.Text)), "", "")
                Case 1
                    _commandText = "" & Format(DatePicker.Value, AppSettings.Ngay_SQL) & "" & Format(DatePicker.Value, AppSettings.Ngay_SQL) & "" & CStr(_currentId) & "" & Replace(PaidBox.Text, "'", "''") & "" & CStr(Val(CountLabel.Text)) & "" & Replace(PaidBox.Text, "'", "''") & "" & CStr(Val(Txt_Ma.EditValue)) & "" & Replace(Trim(Txt_TenDV.Text), "'", "''") & "" & CStr(Val(txtsthuc.Text)) & "" & Replace(Trim(NoteTextBox.Text), "'", "''") & "   " & Format(DatePicker.Value, AppSettings.Ngay_Gio) & "" & CStr(Val(Label14.Text)) & "" & CStr(_currentId) & "" & AppSettings.MA_DVCS
                    _database.ExecSql(_commandText)
            End Select
        End If
        ' A zero or non-numeric PaidBox together with exactly one existing summary runs a
        ' statement keyed on type, record and unit, so clearing the payment acts on the stored
        ' summary.
        If Val(PaidBox.Text) = 0 AndAlso existingCount <> 0 AndAlso existingCount = 1 Then
            _commandText = "" & CStr(Val(Label14.Text)) & "" & CStr(_currentId) & "" & AppSettings.MA_DVCS
            _database.ExecSql(_commandText)
        End If
        ' When _countFirst is 0, the first statement is used and ends with Label14's type.
        ' Otherwise the second statement ends with _countFirst itself; for example, _countFirst 12
        ' appends "12".
        If _countFirst = 0 Then
            _commandText = "" & Format(DatePicker.Value, AppSettings.Ngay_SQL) & "" & Format(DatePicker.Value, AppSettings.Ngay_SQL) & "" & CStr(Val(Txt_Ma.EditValue)) & "" & Replace(Trim(Txt_NDung.Text), "'", "''") & "" & Format(DatePicker.Value, AppSettings.Ngay_Gio) & "" & Replace(Trim(Txt_DonGia.Text), "'", "''") & "" & CStr(Val(BaseAmount.Text)) & "" & CStr(Val(BaseAmount.Text)) & "" & CStr(Val(TxtTgian.Text)) & "" & CStr(Val(Label14.Text)) & ""
            _database.ExecSql(_commandText)
        Else
            _commandText = "" & Format(DatePicker.Value, AppSettings.Ngay_SQL) & "" & Format(DatePicker.Value, AppSettings.Ngay_SQL) & "" & CStr(Val(Txt_Ma.EditValue)) & "" & Replace(Trim(Txt_NDung.Text), "'", "''") & "" & Format(DatePicker.Value, AppSettings.Ngay_Gio) & "" & Replace(Trim(Txt_DonGia.Text), "'", "''") & "" & CStr(Val(BaseAmount.Text)) & "" & CStr(Val(BaseAmount.Text)) & "" & CStr(Val(TxtTgian.Text)) & "" & CStr(_countFirst)
            _database.ExecSql(_commandText)
        End If
        ' Postings run only when the category combo's text matches the literal. The unit type is
        ' read from the lookup table row at CbxDV.SelectedIndex, so that table's row order must
        ' match the combo's items. With no selection, the index is -1 and the row lookup throws.
        If _categoryComboBox.Text = "" Then
            Dim unitType As Object = _lookupData.Tables(0).Rows(CbxDV.SelectedIndex)("")
            ' unitType is an Object compared as a string under late binding. The first branch
            ' posts one entry using AppSettings.TaiKhoan1 and _pageSize.
            If unitType = "" Then
                _commandText = "" & Format(DatePicker.Value, AppSettings.Ngay_SQL) & "" & Format(DatePicker.Value, AppSettings.Ngay_SQL) & "" & AppSettings.TaiKhoan1 & "" & CStr(Val(Txt_SOTIEN.Text)) & "" & CStr(Val(Txt_Ma.EditValue)) & "" & CStr(Val(Txt_SOTIEN.Text)) & "" & Replace(Trim(Txt_NDung.Text), "'", "''") & "" & Format(DatePicker.Value, AppSettings.Ngay_Gio) & "" & CStr(_pageSize)
                _database.ExecSql(_commandText)
            ElseIf unitType = "" Then
                ' This branch posts two entries with the Txt_SOTIEN amount: TaiKhoan2 with
                ' _rowCountFirst, then TaiKhoan3 with _rowCountSecond.
                _commandText = "" & Format(DatePicker.Value, AppSettings.Ngay_SQL) & "" & Format(DatePicker.Value, AppSettings.Ngay_SQL) & "" & AppSettings.TaiKhoan2 & "" & CStr(Val(Txt_SOTIEN.Text)) & "" & CStr(Val(Txt_Ma.EditValue)) & "" & CStr(Val(Txt_SOTIEN.Text)) & "" & Replace(Trim(Txt_NDung.Text), "'", "''") & "   " & Format(DatePicker.Value, AppSettings.Ngay_Gio) & "" & CStr(_rowCountFirst)
                _database.ExecSql(_commandText)
                _commandText = "" & Format(DatePicker.Value, AppSettings.Ngay_SQL) & "" & Format(DatePicker.Value, AppSettings.Ngay_SQL) & "" & AppSettings.TaiKhoan3 & "" & CStr(Val(Txt_SOTIEN.Text)) & "" & CStr(Val(Txt_Ma.EditValue)) & "" & CStr(Val(Txt_SOTIEN.Text)) & "" & Replace(Trim(Txt_NDung.Text), "'", "''") & "" & Format(DatePicker.Value, AppSettings.Ngay_Gio) & "" & CStr(_rowCountSecond)
                _database.ExecSql(_commandText)
            End If
        End If
        ' The closing statement combines _countFirst, _countSecond, _balanceId, _columnIndex,
        ' _countFifth and Label14's type. It runs on every save that passes the existingCount
        ' check, so those fields must already hold this save's values.
        _commandText = "" & CStr(_countFirst) & "" & CStr(_countSecond) & "" & CStr(_balanceId) & "" & CStr(_columnIndex) & "" & CStr(_countFifth) & "" & CStr(Val(Label14.Text))
        _database.ExecSql(_commandText)
    End Sub

End Class

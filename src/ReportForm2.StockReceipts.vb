Partial Class ReportForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends one call to the stored procedure Sproc_jAutoChiTietNhap, built from the form's current
    ''' inputs and the five integer arguments. Then, only when _mode is 0 and _reportTitle is
    ''' "RECEIVING", it runs a scalar check and a second statement. Every field read through CDbl
    ''' must hold a number. If any of them is blank or not numeric, the conversion throws while
    ''' parameters are still being added, and ExecuteNonQuery is never reached.
    ''' </summary>
    Public Sub SaveRecord(phanLoai As Integer, donVi As Integer, kho As Integer, maViGiaRe As Integer, trangThai As Integer)
        _dataAccess.CreateCommand("Sproc_jAutoChiTietNhap", CommandKind.StoredProcedure)
        ' Both date parameters take the same DatePicker value formatted with g_FormatDateImport.
        ' The receipt date and the detail date saved here are therefore always equal.
        _dataAccess.AddParameter("@NgayThangPhieuNhap", SqlDataType.DateTime, Format(DatePicker.Value, AppSettings.g_FormatDateImport), ParamDirection.Input, True)
        _dataAccess.AddParameter("@NgayThangNhapChiTietNhap", SqlDataType.DateTime, Format(DatePicker.Value, AppSettings.g_FormatDateImport), ParamDirection.Input, True)
        _dataAccess.AddParameter("@phanloai", SqlDataType.int, phanLoai, ParamDirection.Input, True)
        _dataAccess.AddParameter("@mavigiare", SqlDataType.int, maViGiaRe, ParamDirection.Input, True)
        ' @mahanghoa is fixed at 0 whatever the form holds, as is @hoatdong further down.
        _dataAccess.AddParameter("@mahanghoa", SqlDataType.int, 0, ParamDirection.Input, True)
        ' @soluong and @soluongquydoi both come from BalanceTextBox, so the quantity and the
        ' converted quantity are always the same number; for example "12.5" sends 12.5 to both.
        ' CDbl parses using the current culture, so the decimal separator typed must match it.
        _dataAccess.AddParameter("@soluong", SqlDataType.float, CDbl(BalanceTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@DonVi", SqlDataType.int, donVi, ParamDirection.Input, True)
        _dataAccess.AddParameter("@soluongquydoi", SqlDataType.float, CDbl(BalanceTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@kho", SqlDataType.int, kho, ParamDirection.Input, True)
        ' Trim strips leading and trailing spaces from the code text only; CategoryComboBox and
        ' CityTextBox are sent as typed.
        _dataAccess.AddParameter("@mota", SqlDataType.varchar, Trim(CodeTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@sodinhdanh", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' @dot reuses maViGiaRe, the same integer already sent as @mavigiare.
        _dataAccess.AddParameter("@dot", SqlDataType.varchar, maViGiaRe, ParamDirection.Input, True)
        _dataAccess.AddParameter("@hoatdong", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@trangthai", SqlDataType.int, trangThai, ParamDirection.Input, True)
        _dataAccess.AddParameter("@nhacungcap", SqlDataType.varchar, CategoryComboBox.Text, ParamDirection.Input, True)
        ' The three price parameters are taken in order from AddressTextBox, CountryTextBox and
        ' DiscountTextBox, and each must parse as a number.
        _dataAccess.AddParameter("@gia_nhap", SqlDataType.float, CDbl(AddressTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@gia_xuat", SqlDataType.float, CDbl(CountryTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@gia_thanhtoan", SqlDataType.float, CDbl(DiscountTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@so_invoice", SqlDataType.varchar, Trim(RegionTextBox.Text), ParamDirection.Input, True)
        ' These two values are read with CDbl from PhoneTextBox and the text of DetailLabel. An
        ' empty or non-numeric label therefore throws here, just as an empty text box does.
        _dataAccess.AddParameter("@ma_phieuXuat", SqlDataType.int, CDbl(PhoneTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@tonghoadonchoxuat", SqlDataType.int, CDbl(DetailLabel.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@tennguoinhap", SqlDataType.varchar, CityTextBox.Text, ParamDirection.Input, True)


        ' g_ShowFullGridNhap is compared with the literal "False". Only that text takes the first
        ' branch, which sends the picker date as @ngay_hieuluc_banhang. Any other setting sends
        ' DBNull for that parameter together with the other @masp_ncc text.
        If AppSettings.g_ShowFullGridNhap = "False" Then
            _dataAccess.AddParameter("@masp_ncc", SqlDataType.varchar, "Kytutudonvi", ParamDirection.Input, True)
            _dataAccess.AddParameter("@ngay_hieuluc_banhang", SqlDataType.DateTime, Format(DatePicker.Value, AppSettings.g_FormatDateImport), ParamDirection.Input, True)
        Else
            _dataAccess.AddParameter("@masp_ncc", SqlDataType.varchar, "Kytudonvi", ParamDirection.Input, True)
            _dataAccess.AddParameter("@ngay_hieuluc_banhang", SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)
        End If

        ' The machine name from My.Computer.Name is stored, so the same person saving from two
        ' computers produces two different values.
        _dataAccess.AddParameter("@taikhoanxuat", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' This timestamp comes from the clock at the moment of saving, not from DatePicker, so it
        ' usually differs from the two receipt dates above.
        _dataAccess.AddParameter("@ngaythangnhan", SqlDataType.DateTime, Date.Now.ToString(AppSettings.g_FormatDateImport & "TIME_FORMAT"), ParamDirection.Input, True)
        _dataAccess.AddParameter("@mahanghoa_csdl", SqlDataType.varchar, AppSettings.giatri_connect, ParamDirection.Input, True)
        _dataAccess.AddParameter("@sisa_buythuoc", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@trangthai_qua_thuyen", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' cocuoichuyen is passed as an int and is also written into both follow-up texts below.
        _dataAccess.AddParameter("@mangan_cocuoichuyen", SqlDataType.int, AppSettings.cocuoichuyen, ParamDirection.Input, True)
        _dataAccess.AddParameter("@thanh_tien_hanh", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The procedure runs exactly once. If it throws, the follow-up block is never reached.
        _dataAccess.ExecuteNonQuery()
        ' The follow-up runs only for mode 0 with the exact title "RECEIVING". In every other case
        ' SaveRecord ends after the procedure call.
        If _mode = 0 And _reportTitle = "RECEIVING" Then

            ' The text concatenates cocuoichuyen, phanLoai, maViGiaRe, the picker date in
            ' g_FormatDate, donVi and kho, in that order. For example, phanLoai 3 and maViGiaRe 7
            ' appear as "[3] ,[7]". It is kept in the shared _query field, replacing whatever an
            ' earlier call left there.
            _query = "Bắt đầu nhập [" & CStr(AppSettings.cocuoichuyen) & "] cho [" & CStr(phanLoai) & "] ,[" & CStr(maViGiaRe) & "] với tham số: Ngày = '" & Format(DatePicker.Value, AppSettings.g_FormatDate) & "',Sẽ  sinh ra mã theo quy tắc = [" & CStr(donVi) & "], Giá bán = '" & CStr(kho)

            ' Only a scalar result equal to 1 counts as success. Any other result shows a message
            ' and leaves without running the second statement. Building the message calls
            ' ExecuteScalar again, so on this path the same text is executed twice.
            If _dataAccess.ExecuteScalar(_query) <> 1 Then
                MsgBox("Có lỗi khi sinh mã " & _dataAccess.ExecuteScalar(_query) & "MESSAGE_3", MsgBoxStyle.Information)
                Exit Sub
            Else
                ' The success text starts with the form field _entryDate rather than DatePicker,
                ' then adds the picker date, donVi and kho, and is run with ExecuteNonQuery.
                _query = "Đã nhập thành công [" & Format(_entryDate, AppSettings.g_FormatDate) & "] cho [" & CStr(AppSettings.cocuoichuyen) & "] ,[" & CStr(phanLoai) & "], [" & CStr(maViGiaRe) & "], Giá bán = '" & Format(DatePicker.Value, AppSettings.g_FormatDate) & "'" & CStr(donVi) & ", Với Số lượng là = '" & CStr(kho)
                _dataAccess.ExecuteNonQuery(_query)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works in two stages. If DetailGrid has rows, it calls ValidateAndGenerate and, unless
    ''' _gridLoaded is set, RunExport. The status-based database writes run only when DetailGrid is
    ''' empty afterwards and ListGrid has a current row. A single status read from Table_LEVEL_2
    ''' decides which check and which write statements run.
    ''' </summary>
    Public Sub SubmitChanges()
        If DetailGrid.Rows.Count > 0 Then
            ValidateAndGenerate()
            ' _gridLoaded is reset to False on every pass through this block, so a set flag
            ' suppresses RunExport for one call only.
            If Not _gridLoaded Then
                RunExport()
            End If
            _gridLoaded = False
        End If
        ' Rows still present in DetailGrid end the call here. The writes below happen only when
        ' the grid was empty to begin with or has become empty by this point.
        If DetailGrid.Rows.Count <> 0 Then
            Exit Sub
        End If
        ' Without a current row in ListGrid there is no key for the status lookup below.
        If ListGrid.CurrentRow Is Nothing Then
            Exit Sub
        End If

        ' Convert.ToString turns a null cell into an empty string. Doubling single quotes turns a
        ' key such as O'B into O''B inside the literal. The IN list limits the lookup to the
        ' listed MONEY_TRANSACTION values.
        _query = CStr("SELECT * FROM [Table_LEVEL_2] WHERE [Table_LEVEL_2].[MONEY_TRANSACTION] IN ('TIEN MAT','LK-TONG IN GOC','LAI','LK-ROUND IN','KHUYEN MAI (BAO GOM)','KHUYEN MAI (RO RANG)','KHUYEN MAI DAP UNG/ CAM KET') AND [Table_LEVEL_2].[MATHUOC]='" & Replace(Convert.ToString(ListGrid.CurrentRow.Cells("colMaNhanHang").Value), "'", "''") & "'")
        ' If the scalar result is Nothing, CStr yields an empty string. That matches none of the
        ' status tests below, so the method ends without writing.
        Dim trangThaiNhap As String = CStr(_dataAccess.ExecuteScalar(_query))

        ' STATUS_1 or STATUS_2 runs one check and STATUS_3 or STATUS_4 runs another. Both checks
        ' are built from cocuoichuyen and AmountLabel. A result other than 1 shows a message and
        ' stops. CInt throws if the result is not numeric.
        If trangThaiNhap = "STATUS_1" OrElse trangThaiNhap = "STATUS_2" Then
            _query = "SQL_01" & CStr(AppSettings.cocuoichuyen) & "SQL_02" & CStr(CDbl(AmountLabel.Text))
            If CInt(_dataAccess.ExecuteScalar(_query)) <> 1 Then
                MsgBox("MESSAGE_1", MsgBoxStyle.Information)
                Exit Sub
            End If
        ElseIf trangThaiNhap = "STATUS_3" OrElse trangThaiNhap = "STATUS_4" Then
            _query = "SQL_03" & CStr(AppSettings.cocuoichuyen) & "SQL_04" & CStr(CDbl(AmountLabel.Text))
            If CInt(_dataAccess.ExecuteScalar(_query)) <> 1 Then
                MsgBox("MESSAGE_2", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        ' This If is separate from the one above. STATUS_1 to STATUS_4 have no write branch here,
        ' and STATUS_5 to STATUS_8 had no check above, so for any one status at most one of the
        ' two blocks acts.
        If trangThaiNhap = "STATUS_5" OrElse trangThaiNhap = "STATUS_6" Then
            ' This method compares g_ShowFullGridNhap with "MODE_1", while SaveRecord compares it
            ' with "False". The two methods can therefore take different branches for the same
            ' setting.
            If AppSettings.g_ShowFullGridNhap = "MODE_1" Then
                ' The statement is built by concatenation. Numbers go through CDbl and then CStr,
                ' so they appear as the current culture renders them. Text fields have single
                ' quotes doubled. Dates use g_FormatDate here, unlike the g_FormatDateImport used
                ' by SaveRecord.
                _query = "SQL_05" & Format(DatePicker.Value, AppSettings.g_FormatDate) _
                    & "SQL_06" & Format(DatePicker.Value, AppSettings.g_FormatDate) _
                    & "SQL_07" & CStr(CDbl(BalanceTextBox.Text)) _
                    & "SQL_08" & CStr(CDbl(BalanceTextBox.Text)) _
                    & "SQL_09" & CStr(CDbl(QuantityLabel.Text)) _
                    & "SQL_10" & Replace(Trim(CodeTextBox.Text), "'", "''") _
                    & "SQL_11" & Replace(CategoryComboBox.Text, "'", "''") _
                    & "SQL_12" & CStr(CDbl(AddressTextBox.Text)) _
                    & "SQL_13" & CStr(CDbl(CountryTextBox.Text)) _
                    & "SQL_14" & CStr(CDbl(DiscountTextBox.Text)) _
                    & "SQL_15" & Replace(Trim(RegionTextBox.Text), "'", "''") _
                    & "SQL_16" & CStr(CDbl(DetailLabel.Text)) _
                    & "SQL_17" & Replace(Trim(CityTextBox.Text), "'", "''") _
                    & "SQL_18" & Format(DatePicker.Value, AppSettings.g_FormatDate) _
                    & "SQL_19" & CStr(AppSettings.cocuoichuyen) _
                    & "SQL_20" & CStr(CDbl(AmountLabel.Text))
                _dataAccess.ExecuteNonQuery(_query)
            Else
                ' This variant carries the same form values in the same order but includes the
                ' picker date twice, with no third date before cocuoichuyen.
                _query = "SQL_21" & Format(DatePicker.Value, AppSettings.g_FormatDate) _
                    & "SQL_06" & Format(DatePicker.Value, AppSettings.g_FormatDate) _
                    & "SQL_22" & CStr(CDbl(BalanceTextBox.Text)) _
                    & "SQL_08" & CStr(CDbl(BalanceTextBox.Text)) _
                    & "SQL_23" & CStr(CDbl(QuantityLabel.Text)) _
                    & "SQL_10" & Replace(Trim(CodeTextBox.Text), "'", "''") _
                    & "SQL_24" & Replace(CategoryComboBox.Text, "'", "''") _
                    & "SQL_12" & CStr(CDbl(AddressTextBox.Text)) _
                    & "SQL_25" & CStr(CDbl(CountryTextBox.Text)) _
                    & "SQL_26" & CStr(CDbl(DiscountTextBox.Text)) _
                    & "SQL_27" & Replace(Trim(RegionTextBox.Text), "'", "''") _
                    & "SQL_28" & CStr(CDbl(DetailLabel.Text)) _
                    & "SQL_29" & Replace(Trim(CityTextBox.Text), "'", "''") _
                    & "SQL_30" & CStr(AppSettings.cocuoichuyen) _
                    & "SQL_31" & CStr(CDbl(AmountLabel.Text))
                _dataAccess.ExecuteNonQuery(_query)
            End If
            ' Runs only when PhoneTextBox parses to a value above 0, so "0" or "-2" skip it. It
            ' uses BalanceTextBox, cocuoichuyen and AmountLabel.
            If CDbl(PhoneTextBox.Text) > 0 Then
                _query = "SQL_32" & CStr(CDbl(BalanceTextBox.Text)) _
                    & "SQL_33" & CStr(AppSettings.cocuoichuyen) _
                    & "SQL_34" & CStr(CDbl(AmountLabel.Text))
                _dataAccess.ExecuteNonQuery(_query)
            End If
        ElseIf trangThaiNhap = "STATUS_7" OrElse trangThaiNhap = "STATUS_8" Then
            If AppSettings.g_ShowFullGridNhap = "MODE_1" Then
                ' As in the MODE_1 statement above, the picker date is included three times.
                _query = "SQL_05" & Format(DatePicker.Value, AppSettings.g_FormatDate) _
                    & "SQL_35" & Format(DatePicker.Value, AppSettings.g_FormatDate) _
                    & "SQL_36" & CStr(CDbl(BalanceTextBox.Text)) _
                    & "SQL_37" & CStr(CDbl(BalanceTextBox.Text)) _
                    & "SQL_38" & CStr(CDbl(QuantityLabel.Text)) _
                    & "SQL_10" & Replace(Trim(CodeTextBox.Text), "'", "''") _
                    & "SQL_39" & Replace(CategoryComboBox.Text, "'", "''") _
                    & "SQL_40" & CStr(CDbl(AddressTextBox.Text)) _
                    & "SQL_41" & CStr(CDbl(CountryTextBox.Text)) _
                    & "SQL_42" & CStr(CDbl(DiscountTextBox.Text)) _
                    & "SQL_43" & Replace(Trim(RegionTextBox.Text), "'", "''") _
                    & "SQL_44" & CStr(CDbl(DetailLabel.Text)) _
                    & "SQL_17" & Replace(Trim(CityTextBox.Text), "'", "''") _
                    & "SQL_45" & Format(DatePicker.Value, AppSettings.g_FormatDate) _
                    & "SQL_46" & CStr(AppSettings.cocuoichuyen) _
                    & "SQL_47" & CStr(CDbl(AmountLabel.Text))
                _dataAccess.ExecuteNonQuery(_query)
            Else
                ' The non-MODE_1 variant again carries the picker date only twice.
                _query = "SQL_48" & Format(DatePicker.Value, AppSettings.g_FormatDate) _
                    & "SQL_49" & Format(DatePicker.Value, AppSettings.g_FormatDate) _
                    & "SQL_50" & CStr(CDbl(BalanceTextBox.Text)) _
                    & "SQL_51" & CStr(CDbl(BalanceTextBox.Text)) _
                    & "SQL_52" & CStr(CDbl(QuantityLabel.Text)) _
                    & "SQL_53" & Replace(Trim(CodeTextBox.Text), "'", "''") _
                    & "SQL_39" & Replace(CategoryComboBox.Text, "'", "''") _
                    & "SQL_12" & CStr(CDbl(AddressTextBox.Text)) _
                    & "SQL_54" & CStr(CDbl(CountryTextBox.Text)) _
                    & "SQL_26" & CStr(CDbl(DiscountTextBox.Text)) _
                    & "SQL_27" & Replace(Trim(RegionTextBox.Text), "'", "''") _
                    & "SQL_28" & CStr(CDbl(DetailLabel.Text)) _
                    & "SQL_17" & Replace(Trim(CityTextBox.Text), "'", "''") _
                    & "SQL_55" & CStr(AppSettings.cocuoichuyen) _
                    & "SQL_02" & CStr(CDbl(AmountLabel.Text))
                _dataAccess.ExecuteNonQuery(_query)
            End If
        End If
    End Sub
End Class

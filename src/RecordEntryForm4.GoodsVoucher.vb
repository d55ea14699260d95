Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid


Partial Public Class RecordEntryForm4
    Inherits Form

    ''' <summary>
    ''' Set in LoadFormDefaults from LookupIdByCode("ma_dk").
    ''' </summary>
    Private _firstRow As Integer
    ''' <summary>
    ''' Set in LoadFormDefaults from LookupIdByCode("so_dk1"), next to _codeLength, which comes from
    ''' "so_dk".
    ''' </summary>
    Private _lastCodeLength As Integer
    ''' <summary>
    ''' Sent as p111 to the detail procedure in SaveDetailRecord. Being a Double field, it holds 0
    ''' until something assigns it.
    ''' </summary>
    Private _extraAmount As Double
    ''' <summary>
    ''' Its text is parsed as a number and used as the record code. It is the key for the existence
    ''' checks in ValidateAndSave, for the follow-up procedures in SaveMainRecord and for the Ten_Xe
    ''' parameter of the detail insert.
    ''' </summary>
    Friend RecordCodeLabel As Label
    ''' <summary>
    ''' LoadFormDefaults starts the form with Button05 and Button06 enabled and Button01 through
    ''' Button04 disabled.
    ''' </summary>
    Friend Button01 As Button
    Friend Button02 As Button
    Friend Button03 As Button
    Friend Button04 As Button
    Friend Button05 As Button
    Friend Button06 As Button
    ''' <summary>
    ''' LoadFormDefaults leaves this grid enabled while FilterGroup and both tab pages start
    ''' disabled.
    ''' </summary>
    Friend DetailGrid As GridControl
    ''' <summary>
    ''' Its EditValue is saved as pt1 in the header insert and as pin6 in the detail insert.
    ''' InitLookUpFull sets its value member to HoTen.
    ''' </summary>
    Friend SourceLookup As LookUpEdit

    ''' <summary>
    ''' Writes a record in a fixed order: the header procedure first, then SaveDetailRecord, then
    ''' optional follow-up procedures chosen by the two captions. Every AddPara call between
    ''' SetCommand and ExecuteNonQuery is sent with that one command. Adding, removing or reordering
    ''' parameters therefore changes what the stored procedure receives.
    ''' </summary>
    Public Sub SaveMainRecord()
        DbHelper.SetCommand("001_ThemMoi_Phieu_Ds", CommandKind.StoredProcedure)
        ' The same prefix box feeds two parameters. p003 gets its numeric parse and p005 gets its
        ' trimmed text.
        DbHelper.AddPara("p003", SqlDataType.int, ParseDouble(GetControlText(CodePrefixBox)), ParamDirection.Input, True)
        DbHelper.AddPara("p005", SqlDataType.varchar, TrimText(GetControlText(CodePrefixBox)), ParamDirection.Input, True)
        ' The date is sent as text formatted with AppSettings.DateFormat under a DateTime type.
        ' The server must therefore be able to read that format.
        DbHelper.AddPara("p008", SqlDataType.DateTime, FormatValue(GetPickerValue(_orderDatePicker), AppSettings.DateFormat), ParamDirection.Input, True)
        ' Lookup parameters read EditValue, the value member bound in the InitLookUp methods, not
        ' the text the user sees.
        DbHelper.AddPara("pt1", SqlDataType.varchar, ToDoubleValue(GetObjectValue(GetEditValue(SourceLookup))), ParamDirection.Input, True)
        DbHelper.AddPara("pt6", SqlDataType.varchar, "MN", ParamDirection.Input, True)
        DbHelper.AddPara("p016", SqlDataType.varchar, "", ParamDirection.Input, True)
        DbHelper.AddPara("pt3", SqlDataType.int, ToDoubleValue(GetObjectValue(GetEditValue(SelectionLookup06))), ParamDirection.Input, True)
        DbHelper.AddPara("pt4", SqlDataType.int, ToDoubleValue(GetObjectValue(GetEditValue(ColorLookup))), ParamDirection.Input, True)
        DbHelper.AddPara("pt5", SqlDataType.int, ToDoubleValue(GetObjectValue(GetEditValue(CategoryLookUp))), ParamDirection.Input, True)

        DbHelper.AddPara("pt2", SqlDataType.int, ToDoubleValue(GetObjectValue(GetEditValue(AccountLookup))), ParamDirection.Input, True)


        ' ClassLookup and ProductLookup go in by their trimmed display text, not by EditValue.
        ' Both are bound with MaXe as display and value member in InitLookUpShort.
        DbHelper.AddPara("p068", SqlDataType.varchar, TrimText(GetControlText(ClassLookup)), ParamDirection.Input, True)
        DbHelper.AddPara("p069", SqlDataType.varchar, TrimText(GetControlText(ProductLookup)), ParamDirection.Input, True)
        DbHelper.AddPara("p031", SqlDataType.varchar, GetControlText(SelectionLookup11), ParamDirection.Input, True)
        DbHelper.AddPara("p071", SqlDataType.varchar, TrimText(GetControlText(InputBox13)), ParamDirection.Input, True)
        DbHelper.AddPara("p072", SqlDataType.varchar, "", ParamDirection.Input, True)

        ' Numeric fields the form does not collect are sent as fixed zeros and empty strings.
        DbHelper.AddPara("p004", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("p036", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("p037", SqlDataType.float, 0, ParamDirection.Input, True)

        ' InputBox19 and BaseAmountBox also feed the detail insert and the direct update of
        ' Phieu_Hang in SaveDetailRecord. One edit of these boxes reaches all three writes.
        DbHelper.AddPara("p040", SqlDataType.float, ParseDouble(GetControlText(InputBox19)), ParamDirection.Input, True)
        DbHelper.AddPara("p053", SqlDataType.float, ParseDouble(GetControlText(BaseAmountBox)), ParamDirection.Input, True)
        DbHelper.AddPara("p059", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("p060", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("p061", SqlDataType.float, 0, ParamDirection.Input, True)

        DbHelper.AddPara("pm01", SqlDataType.varchar, GetControlText(ChoiceBox01), ParamDirection.Input, True)
        DbHelper.AddPara("pm02", SqlDataType.varchar, GetControlText(SelectionLookup10), ParamDirection.Input, True)

        DbHelper.AddPara("p013", SqlDataType.varchar, "", ParamDirection.Input, True)
        DbHelper.AddPara("p014", SqlDataType.varchar, "", ParamDirection.Input, True)
        DbHelper.AddPara("p015", SqlDataType.varchar, "", ParamDirection.Input, True)

        ' The branch id from AppSettings ties the header to the current branch. The same id is
        ' pt11 in the detail insert and the filter of the follow-up update.
        DbHelper.AddPara("p016", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        DbHelper.AddPara("p018", SqlDataType.varchar, "", ParamDirection.Input, True)
        DbHelper.AddPara("p019", SqlDataType.varchar, "", ParamDirection.Input, True)
        DbHelper.AddPara("p021", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("P022", SqlDataType.varchar, "", ParamDirection.Input, True)

        DbHelper.AddPara("p033", SqlDataType.float, ParseDouble(GetControlText(BaseValueBox)), ParamDirection.Input, True)
        ' Values are read from fixed grid positions: row 1 column "13", row 0 column "17", row 3
        ' column "16". The detail grid's row order and column field names must match these
        ' literals for the right amounts to be sent.
        DbHelper.AddPara("p035", SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 1, "13"))), ParamDirection.Input, True)
        DbHelper.AddPara("p041", SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 0, "17"))), ParamDirection.Input, True)
        DbHelper.AddPara("p076", SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 3, "16"))), ParamDirection.Input, True)


        DbHelper.AddPara("pt9", SqlDataType.int, ToDoubleValue(GetObjectValue(GetEditValue(SelectionLookup08))), ParamDirection.Input, True)
        DbHelper.AddPara("p080", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        DbHelper.AddPara("p081", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The id shown in _idLabel is parsed to a number here. It is also the p008 value the later
        ' update of Phieu_Hang filters on.
        DbHelper.AddPara("ten_Khachhang", SqlDataType.int, ParseDouble(GetControlText(_idLabel)), ParamDirection.Input, True)


        DbHelper.ExecuteNonQuery()

        ' The detail insert runs only after the header procedure has executed, and gets the record
        ' code as an Integer, rounded from the label's parsed value.
        SaveDetailRecord(CInt(RoundValue(ParseDouble(GetControlText(RecordCodeLabel)))))
        ' When Caption10's trimmed text matches N1, a procedure is run with the record code in
        ' single quotes and SaveSummary follows. Both steps happen after the header and detail are
        ' written.
        If CompareStrings(TrimText(GetControlText(Caption10)), N1, False) = 0 Then
            _sqlText = ConcatenateThree("004_DuDauNgay_Ds '", DoubleToString(ParseDouble(GetControlText(RecordCodeLabel))), "'")
            DbHelper.Query(_sqlText)
            SaveSummary()
        End If
        ' This is checked on its own after the Caption10 branch, so both follow-ups can run for
        ' the same save when both captions match.
        If CompareStrings(TrimText(GetControlText(Caption11)), nhap, False) = 0 Then
            _sqlText = ConcatenateThree("005_DoiSoTD_Ds '", DoubleToString(ParseDouble(GetControlText(RecordCodeLabel))), "'")
            DbHelper.Query(_sqlText)
            SaveTransfer()

        End If

    End Sub

    ''' <summary>
    ''' Inserts the detail row through a stored procedure and then overwrites key columns of
    ''' Phieu_Hang with a direct UPDATE. The UPDATE uses the same form controls, so after both run
    ''' the table holds the control values as they were at the moment of saving.
    ''' </summary>
    Public Sub SaveDetailRecord(ByVal e As Integer)

        DbHelper.SetCommand("801_ThemMoi_Phieu_Hang_Ds", CommandKind.StoredProcedure)


        ' InputBox17 is sent twice: parsed as an int here, and trimmed as text in T_03 further
        ' down.
        DbHelper.AddPara("p004", SqlDataType.int, ParseDouble(GetControlText(InputBox17)), ParamDirection.Input, True)
        DbHelper.AddPara("p005", SqlDataType.DateTime, FormatValue(GetPickerValue(DatePicker08), AppSettings.DateFormat), ParamDirection.Input, True)

        DbHelper.AddPara("p008", SqlDataType.int, ParseDouble(GetControlText(_idLabel)), ParamDirection.Input, True)

        DbHelper.AddPara("pin6", SqlDataType.int, ToDoubleValue(GetObjectValue(GetEditValue(SourceLookup))), ParamDirection.Input, True)
        DbHelper.AddPara("pin4", SqlDataType.int, ToDoubleValue(GetObjectValue(GetEditValue(SelectionLookup06))), ParamDirection.Input, True)
        DbHelper.AddPara("pin3", SqlDataType.int, ToDoubleValue(GetObjectValue(GetEditValue(ColorLookup))), ParamDirection.Input, True)
        DbHelper.AddPara("pin2", SqlDataType.int, ToDoubleValue(GetObjectValue(GetEditValue(CategoryLookUp))), ParamDirection.Input, True)

        DbHelper.AddPara("pin1", SqlDataType.int, ToDoubleValue(GetObjectValue(GetEditValue(AccountLookup))), ParamDirection.Input, True)

        DbHelper.AddPara("pt1", SqlDataType.varchar, TrimText(GetControlText(ClassLookup)), ParamDirection.Input, True)
        DbHelper.AddPara("pt9", SqlDataType.varchar, TrimText(GetControlText(ProductLookup)), ParamDirection.Input, True)

        ' pit4 and pit5 are always sent as the constant 15.
        DbHelper.AddPara("pit4", SqlDataType.int, 15, ParamDirection.Input, True)
        DbHelper.AddPara("pit5", SqlDataType.int, 15, ParamDirection.Input, True)
        ' BaseValueBox and BaseAmountBox are written again by the UPDATE at the end of this
        ' method, as pin17 and p014.
        DbHelper.AddPara("pin17", SqlDataType.float, ParseDouble(GetControlText(BaseValueBox)), ParamDirection.Input, True)
        DbHelper.AddPara("p014", SqlDataType.float, ParseDouble(GetControlText(BaseAmountBox)), ParamDirection.Input, True)
        DbHelper.AddPara("p015", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("p016", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("p018", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("p021", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("puy032", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pf33", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pita3", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pt1Out", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pt2_Out", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pt13", SqlDataType.float, ParseDouble(GetControlText(ExtraValueBox)), ParamDirection.Input, True)
        DbHelper.AddPara("pin24", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("in16", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pt7", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pit8", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pf18", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pf19", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pf20", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pf21", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pf22", SqlDataType.float, 0, ParamDirection.Input, True)

        DbHelper.AddPara("pf28", SqlDataType.float, ParseDouble(GetControlText(InputBox02)), ParamDirection.Input, True)
        DbHelper.AddPara("pf11", SqlDataType.float, ParseDouble(GetControlText(AreaBox)), ParamDirection.Input, True)

        DbHelper.AddPara("pf15", SqlDataType.float, ParseDouble(GetControlText(InputBox03)), ParamDirection.Input, True)
        DbHelper.AddPara("pit19", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pin15", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pin19", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pit18", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pf17", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pf16", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pf18", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pf23", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pf25", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pf35_Tong", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pf25", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pf25", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pf31", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pf34", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("p014", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("p098", SqlDataType.float, 0, ParamDirection.Input, True)

        ' Grid values come from fixed cells across rows 0 to 4, with column field names given as
        ' string literals. Reordering grid rows or renaming columns changes which values are
        ' stored.
        DbHelper.AddPara("p141", SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 0, "17"))), ParamDirection.Input, True)
        DbHelper.AddPara("p056", SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 1, "12"))), ParamDirection.Input, True)
        DbHelper.AddPara("p073", SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 2, "13"))), ParamDirection.Input, True)
        DbHelper.AddPara("p109", SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 3, "17"))), ParamDirection.Input, True)
        DbHelper.AddPara("p110", SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 4, "12"))), ParamDirection.Input, True)


        DbHelper.AddPara("p110", SqlDataType.float, ParseDouble(GetControlText(AdjustmentBox)), ParamDirection.Input, True)

        ' The pEx parameters read columns "45" to "47" from rows 0 to 4. Row 3 and row 4 both use
        ' column "45".
        DbHelper.AddPara("pEx01", SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 0, "45"))), ParamDirection.Input, True)
        DbHelper.AddPara("pEx02", SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 1, "46"))), ParamDirection.Input, True)
        DbHelper.AddPara("pEx03", SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 2, "47"))), ParamDirection.Input, True)
        DbHelper.AddPara("pEx04", SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 3, "45"))), ParamDirection.Input, True)
        DbHelper.AddPara("pEx05", SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 4, "45"))), ParamDirection.Input, True)

        DbHelper.AddPara("p099", SqlDataType.float, ParseDouble(GetControlText(DiscountBox)), ParamDirection.Input, True)
        DbHelper.AddPara("p100", SqlDataType.float, ParseDouble(GetControlText(InputBox19)), ParamDirection.Input, True)
        DbHelper.AddPara("p101", SqlDataType.float, ParseDouble(GetControlText(GrossBox)), ParamDirection.Input, True)
        DbHelper.AddPara("p102", SqlDataType.float, ParseDouble(GetControlText(InputBox18)), ParamDirection.Input, True)
        DbHelper.AddPara("p103", SqlDataType.float, ParseDouble(GetControlText(AmountTextBox)), ParamDirection.Input, True)

        DbHelper.AddPara("p104", SqlDataType.float, ParseDouble(GetControlText(DepthBox)), ParamDirection.Input, True)
        DbHelper.AddPara("p105", SqlDataType.float, ParseDouble(GetControlText(InputBox08)), ParamDirection.Input, True)
        ' _firstAmount, _secondAmount, _discount and _extraAmount are form fields. They are sent
        ' as they stand when this runs, so whatever sets them must do so before saving.
        DbHelper.AddPara("p107", SqlDataType.float, _firstAmount, ParamDirection.Input, True)
        DbHelper.AddPara("p108", SqlDataType.varchar, "", ParamDirection.Input, True)
        DbHelper.AddPara("p109", SqlDataType.float, _secondAmount, ParamDirection.Input, True)
        DbHelper.AddPara("p110", SqlDataType.float, _discount, ParamDirection.Input, True)
        DbHelper.AddPara("p111", SqlDataType.float, _extraAmount, ParamDirection.Input, True)
        DbHelper.AddPara("p113", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("p114", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("pt11", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)


        ' The date picker's check box decides null versus a value. A checked time picker adds its
        ' time of day to the picked date and the giophutgiay suffix to the format. For example, a
        ' date of 5 March with a checked time of 14:30:00 is sent as that date at 14:30:00. With
        ' the time picker unchecked, only the date format is used.
        If IsPickerChecked(DatePicker03) Then
            Dim gioNhapXe As String

            If IsPickerChecked(DatePicker04) Then
                gioNhapXe = Format(GetPickerValue(DatePicker03).Date.Add(DatePicker04.Value.TimeOfDay), AppSettings.DateFormat & giophutgiay)
            Else
                gioNhapXe = Format(DatePicker03.Value, AppSettings.DateFormat)
            End If
            Dim ngayNhapXe As String = gioNhapXe
            DbHelper.AddPara("pt14", SqlDataType.DateTime, ngayNhapXe, ParamDirection.Input, True)
        Else
            ' An unchecked date picker sends DBNull, so the column is stored as null rather than a
            ' default date.
            DbHelper.AddPara("pt14", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If

        ' Same pattern as pt14: DatePicker05 gives the date, DatePicker06 the optional time of
        ' day, and an unchecked DatePicker05 gives null.
        If DatePicker05.Checked Then
            Dim gioGhiPhieu As String
            If DatePicker06.Checked Then
                gioGhiPhieu = Format(DatePicker05.Value.Date.Add(DatePicker06.Value.TimeOfDay), AppSettings.DateFormat & gioPhutGiay)
            Else
                gioGhiPhieu = Format(DatePicker05.Value, AppSettings.DateFormat)
            End If
            Dim ngayGhiPhieu As String = gioGhiPhieu
            DbHelper.AddPara("pt15", SqlDataType.DateTime, ngayGhiPhieu, ParamDirection.Input, True)
        Else
            DbHelper.AddPara("pt15", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If


        ' DatePicker01 and DatePicker02 are date-only. There is no paired time picker, so only
        ' AppSettings.DateFormat is applied.
        If DatePicker01.Checked Then
            Dim Ngaynhap As String = Format(DatePicker01.Value, AppSettings.DateFormat)
            DbHelper.AddPara("pt12", SqlDataType.DateTime, Ngaynhap, ParamDirection.Input, True)
        Else
            DbHelper.AddPara("pt12", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If

        If DatePicker02.Checked Then
            Dim ngayGiao As String = Format(DatePicker02.Value, AppSettings.DateFormat)
            DbHelper.AddPara("p009", SqlDataType.DateTime, ngayGiao, ParamDirection.Input, True)
        Else
            DbHelper.AddPara("p009", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If


        DbHelper.AddPara("p003", SqlDataType.varchar, Trim(InputBox11.Text), ParamDirection.Input, True)
        DbHelper.AddPara("p006", SqlDataType.varchar, Trim(InputBox10.Text), ParamDirection.Input, True)
        DbHelper.AddPara("p008", SqlDataType.varchar, "", ParamDirection.Input, True)
        DbHelper.AddPara("p012", SqlDataType.varchar, "", ParamDirection.Input, True)
        DbHelper.AddPara("p015", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("p016", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Val takes the leading numeric part of the value's string form. A numeric lookup key
        ' passes through unchanged.
        DbHelper.AddPara("p017", SqlDataType.int, Val(SelectionLookup08.EditValue), ParamDirection.Input, True)

        ' These two text fields go as nvarchar, so their trimmed text keeps non-ASCII characters.
        ' The other text fields in this method are sent as varchar.
        DbHelper.AddPara("p035", SqlDataType.nvarchar, Trim(InputBox12.Text), ParamDirection.Input, True)
        DbHelper.AddPara("p050", SqlDataType.nvarchar, Trim(InputBox06.Text), ParamDirection.Input, True)

        DbHelper.AddPara("T_03", SqlDataType.varchar, Trim(InputBox17.Text), ParamDirection.Input, True)

        DbHelper.AddPara("p037", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("p040", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("p041", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("p044", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("p045", SqlDataType.float, 0, ParamDirection.Input, True)

        DbHelper.AddPara("p047", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("p048", SqlDataType.float, 0, ParamDirection.Input, True)
        DbHelper.AddPara("p053", SqlDataType.float, 0, ParamDirection.Input, True)

        DbHelper.AddPara("p061", SqlDataType.float, 0, ParamDirection.Input, True)

        ' Val reads the leading digits of the record code label and ignores spaces. For example,
        ' "12 3" gives 123 and "45abc" gives 45.
        DbHelper.AddPara("Ten_Xe", SqlDataType.int, Val(RecordCodeLabel.Text), ParamDirection.Input, True)
        DbHelper.ExecuteNonQuery()


        ' The UPDATE is built as text. Numeric values go through Val, and each single quote in the
        ' two lookup texts is doubled so the text stays inside its literal; for example, O'Neil
        ' becomes 'O''Neil'. The WHERE clause limits it to rows of the current branch whose p008
        ' equals the id in _idLabel.
        _sqlText = "update Phieu_Hang set pf24=" & Val(InputBox19.Text) & ",p014=" & Val(BaseAmountBox.Text) & ",pin17=" & Val(BaseValueBox.Text) & ",pin4=" & Val(SelectionLookup06.EditValue) & ",pin3=" & Val(ColorLookup.EditValue) & ",pin2=" & Val(CategoryLookUp.EditValue) & ",pin1=" & Val(AccountLookup.EditValue) & ",pt1='" & Replace(Trim(ClassLookup.Text), "'", "''") & "',pt9='" & Replace(Trim(ProductLookup.Text), "'", "''") & "' where pt11=" & AppSettings.BranchId & " and p008=" & Val(_idLabel.Text)
        DbHelper.Query(_sqlText)


    End Sub

    ''' <summary>
    ''' Runs three existence checks keyed by the record code. If any returns a count above zero, it
    ''' shows a message and exits before any write. Only when all three pass does it update the
    ''' Lenh_Dieu_Xe status and run the two code-update procedures.
    ''' </summary>
    Public Sub ValidateAndSave()
        ' The first check also passes _codeLength, which LoadFormDefaults sets from
        ' LookupIdByCode("so_dk"). If LoadFormDefaults has not run yet, the Integer default 0 is
        ' sent.
        _sqlText = ConcatenateStrings(New String() {"001_TimPhieu_Hang_TheoMaPhieu_Ds '", DoubleToString(ParseDouble(GetControlText(RecordCodeLabel))), "','", IntToString(_codeLength), "'"})
        If ObjectToInt(DbHelper.Exist(_sqlText)) > 0 Then
            ShowMessage(N14, MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If

        ' The second check shows N13; the first and third both show N14.
        _sqlText = ConcatenateThree("001_TimPhieu_Hang_TheoPT11_Ds '", DoubleToString(ParseDouble(GetControlText(RecordCodeLabel))), "'")
        If ObjectToInt(DbHelper.Exist(_sqlText)) > 0 Then
            ShowMessage(N13, MsgBoxStyle.Information, Nothing)
            Exit Sub
        End If

        _sqlText = ConcatenateThree("001_TimPhieu_Hang_Theo_Ds '", DoubleToString(ParseDouble(GetControlText(RecordCodeLabel))), "'")
        If ObjectToInt(DbHelper.Exist(_sqlText)) > 0 Then
            ShowMessage(N14, MsgBoxStyle.Information, Nothing)

            Exit Sub
        End If

        ' The status updates depend on the captions. A Caption10 match with nhap sets tinhTrang to
        ' 102, and a Caption11 match with N1 sets 101, for all rows with this record code. Both
        ' can run in one call.
        If CompareStrings(TrimText(GetControlText(Caption10)), nhap, False) = 0 Then
            _sqlText = ConcatenateThree("update Lenh_Dieu_Xe set tinhTrang=102 where maPhieu='", DoubleToString(ParseDouble(GetControlText(RecordCodeLabel))), "'")
            DbHelper.Query(_sqlText)
        End If
        If CompareStrings(TrimText(GetControlText(Caption11)), N1, False) = 0 Then
            _sqlText = ConcatenateThree("update Lenh_Dieu_Xe set tinhTrang=101 where maPhieu='", DoubleToString(ParseDouble(GetControlText(RecordCodeLabel))), "'")
            DbHelper.Query(_sqlText)
        End If

        ' The two procedures are keyed differently. The first gets the id from _idLabel and the
        ' second gets the record code. Both are passed as bare numbers after the procedure name.
        _sqlText = JoinStrings("003_CapNhat_maPhieu_Phieu_Hang ", DoubleToString(ParseDouble(GetControlText(_idLabel))))
        DbHelper.Query(_sqlText)
        _sqlText = JoinStrings("003_CapNhat_maPhieu_Phieu_HangChiTiet ", DoubleToString(ParseDouble(GetControlText(RecordCodeLabel))))
        DbHelper.Query(_sqlText)

    End Sub

    ''' <summary>
    ''' Fills a DataSet from the given SQL and binds its first table. It shows MaNV, stores HoTen as
    ''' the value, hides the MaNV column, captions HoTen with fName and uses a 300-pixel popup.
    ''' </summary>
    Public Sub InitLookUpBasic(e As LookUpEdit, ByVal sqlStr As String, fName As String)
        Dim ds As DataSet = CreateDataSet()
        _sqlText = sqlStr
        DbHelper.FillData(_sqlText, ds)

        ' The query must return at least one table, since table 0 is taken as the data source.
        SetLookUpDataSource(GetLookUpProperties(e), GetTableAt(GetDataTables(ds), 0))
        SetLookUpDisplayMember(GetLookUpProperties(e), MaNV)
        SetLookUpValueMember(GetLookUpProperties(e), HoTen)

        ' Columns are generated from the bound data source here. The column lookups below find
        ' columns by field name, so they only work after this call.
        PopulateLookUpColumns(GetLookUpProperties(e))

        SetLookUpColumnVisible(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), MaNV), False)
        SetLookUpColumnCaption(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), HoTen), fName)
        SetLookUpPopupWidth(GetLookUpProperties(e), 300)
    End Sub

    ''' <summary>
    ''' Same binding steps as InitLookUpBasic, but with MaXe as the display member. It hides MaXe,
    ''' ten_xe, maNguon and the address, note, audit, status and company columns, and leaves HoTen
    ''' and MaNV visible with captions in a 1000-pixel popup.
    ''' </summary>
    Public Sub InitLookUpFull(e As LookUpEdit, ByVal sqlStr As String, fName As String)
        Dim ds As DataSet = CreateDataSet()
        _sqlText = sqlStr
        DbHelper.FillData(_sqlText, ds)

        SetLookUpDataSource(GetLookUpProperties(e), GetTableAt(GetDataTables(ds), 0))
        SetLookUpDisplayMember(GetLookUpProperties(e), MaXe)
        SetLookUpValueMember(GetLookUpProperties(e), HoTen)

        PopulateLookUpColumns(GetLookUpProperties(e))

        SetLookUpColumnVisible(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), MaXe), False)
        SetLookUpColumnVisible(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), "ten_xe"), False)
        SetLookUpColumnCaption(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), HoTen), fName)
        SetLookUpColumnCaption(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), "MaNV"), "Mã nhân viên")
        SetLookUpPopupWidth(GetLookUpProperties(e), 1000)
        SetLookUpColumnVisible(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), maNguon), False)
        SetLookUpColumnVisible(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), "diaChi"), False)
        SetLookUpColumnVisible(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), "dienThoai"), False)
        SetLookUpColumnVisible(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), "ghiChu"), False)
        SetLookUpColumnVisible(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), "ngayTao"), False)
        SetLookUpColumnVisible(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), "nguoiTao"), False)
        SetLookUpColumnVisible(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), "ngayCapNhat"), False)
        SetLookUpColumnVisible(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), "nguoiCapNhat"), False)
        SetLookUpColumnVisible(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), "tinhTrang"), False)
        SetLookUpColumnVisible(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), "maCongTy"), False)
    End Sub

    ''' <summary>
    ''' Binds ID as the value member. The display member depends on the current user: MaXe when the
    ''' upper-cased user name equals N1, otherwise BienSo. Because the name is upper-cased first,
    ''' the ADMIN check below matches any letter case of that user name.
    ''' </summary>
    Public Sub InitLookUpOptional(e As LookUpEdit, ByVal sqlStr As String, fName As String)
        Dim ds As DataSet = CreateDataSet()
        _sqlText = sqlStr
        DbHelper.FillData(_sqlText, ds)

        SetLookUpDataSource(GetLookUpProperties(e), GetTableAt(GetDataTables(ds), 0))
        If CompareStrings(ToUpperText(AppSettings.UserName), N1, False) = 0 Then
            SetLookUpDisplayMember(GetLookUpProperties(e), MaXe)
        Else
            SetLookUpDisplayMember(GetLookUpProperties(e), "BienSo")
        End If
        SetLookUpValueMember(GetLookUpProperties(e), "ID")

        PopulateLookUpColumns(GetLookUpProperties(e))

        SetLookUpColumnVisible(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), "ten_xe"), False)
        SetLookUpColumnCaption(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), HoTen), fName)
        SetLookUpPopupWidth(GetLookUpProperties(e), 1000)
        SetLookUpColumnVisible(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), "diaChi"), False)
        SetLookUpColumnVisible(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), "dienThoai"), False)
        ' The chucVu caption is set only when the caller passes exactly "Giám Đốc" as fName, as
        ' both callers in LoadFormDefaults do.
        If CompareStrings(fName, "Giám Đốc", False) = 0 Then
            SetLookUpColumnCaption(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), "chucVu"), "Chức vụ")
        End If
        ' For the ADMIN user, the note column is hidden and the company column gets a caption.
        ' Other users keep the generated defaults for both.
        If CompareStrings(ToUpperText(AppSettings.UserName), "ADMIN", False) = 0 Then
            SetLookUpColumnVisible(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), "ghiChu"), False)
            SetLookUpColumnCaption(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), "maCongTy"), "Công ty")
        End If
    End Sub

    ''' <summary>
    ''' MaXe serves as both display and value member, so EditValue and the shown text are the same
    ''' field. Only the HoTen caption is set, in a 600-pixel popup.
    ''' </summary>
    Public Sub InitLookUpShort(e As LookUpEdit, ByVal sqlStr As String, fName As String)

        Dim ds As DataSet = CreateDataSet()
        _sqlText = sqlStr
        DbHelper.FillData(_sqlText, ds)

        SetLookUpDataSource(GetLookUpProperties(e), GetTableAt(GetDataTables(ds), 0))
        SetLookUpDisplayMember(GetLookUpProperties(e), MaXe)
        SetLookUpValueMember(GetLookUpProperties(e), MaXe)

        PopulateLookUpColumns(GetLookUpProperties(e))

        SetLookUpColumnCaption(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), HoTen), fName)
        SetLookUpPopupWidth(GetLookUpProperties(e), 600)
    End Sub

    ''' <summary>
    ''' Shows MaNV but stores MaXe as the value, captioning the MaNV column with fName.
    ''' </summary>
    Public Sub InitLookUpKeyed(e As LookUpEdit, ByVal sqlStr As String, fName As String)
        Dim ds As DataSet = CreateDataSet()
        _sqlText = sqlStr
        DbHelper.FillData(_sqlText, ds)

        SetLookUpDataSource(GetLookUpProperties(e), GetTableAt(GetDataTables(ds), 0))
        SetLookUpDisplayMember(GetLookUpProperties(e), MaNV)
        SetLookUpValueMember(GetLookUpProperties(e), MaXe)

        PopulateLookUpColumns(GetLookUpProperties(e))

        SetLookUpColumnCaption(GetLookUpColumnByName(GetLookUpColumns(GetLookUpProperties(e)), MaNV), fName)
        SetLookUpPopupWidth(GetLookUpProperties(e), 600)
    End Sub

    ''' <summary>
    ''' Prepares the form in order. It sets the date range, builds grids and location lists, and
    ''' reads four ids by code. It then runs the default report, sets the initial enabled states and
    ''' binds the lookups. _codeLength, set here, is later used by ValidateAndSave.
    ''' </summary>
    Public Sub LoadFormDefaults()

        SetPickerValue(FromDatePicker, AppSettings.FromDate)
        SetPickerValue(ToDatePicker, AppSettings.ToDate)
        SetupGrids()
        LoadCities("")
        LoadRegions()
        LoadDistricts()


        ' Each id is looked up by a fixed code string. _codeLength is the one the shown code later
        ' reads, in the first check of ValidateAndSave.
        _firstRow = LookupIdByCode("ma_dk")
        _codeLength = LookupIdByCode("so_dk")
        _lastRow = LookupIdByCode("ma_dk1")
        _lastCodeLength = LookupIdByCode("so_dk1")
        ' Runs after the date pickers have been set from AppSettings.FromDate and
        ' AppSettings.ToDate, with the default filter and 0.
        RunReport(AppSettings.DefaultFilter, 0)
        ConfigureGridView()
        SetEnabled(Button06, True)
        SetEnabled(Button02, False)
        SetEnabled(Button04, False)
        SetEnabled(Button03, False)
        SetEnabled(Button01, False)
        SetEnabled(Button05, True)
        SetEnabled(DetailGrid, True)
        SetEnabled(FilterGroup, False)

        ' Both tab pages start disabled together with FilterGroup.
        SetTabPageEnabled(TabPage01, False)
        SetTabPageEnabled(TabPage02, False)


        ' The SourceLookup value bound here (HoTen) is what SaveMainRecord and SaveDetailRecord
        ' later send as pt1 and pin6.
        InitLookUpFull(SourceLookup, lk_nguon, Ngu)

        ' CategoryLookUp uses lk_xe followed by the branch id and two single quotes, while
        ' AccountLookup uses lk_xe unchanged. Both share the "Giám Đốc" caption and so both get
        ' the chucVu caption.
        InitLookUpOptional(CategoryLookUp, ConcatenateThree(lk_xe, IntToString(AppSettings.BranchId), "''"), "Giám Đốc")
        InitLookUpOptional(AccountLookup, lk_xe, "Giám Đốc")
        ' ClassLookup and ProductLookup share the lk_XeTruyen query and differ only in caption.
        ' Their trimmed texts are saved as p068/p069 in the header and pt1/pt9 in the detail.
        InitLookUpShort(ClassLookup, lk_XeTruyen, giao)
        InitLookUpShort(ProductLookup, lk_XeTruyen, nhan)

    End Sub
End Class

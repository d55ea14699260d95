Partial Public Class RecordEntryForm4
    Inherits Form

    ''' <summary>
    ''' Data access object used by every method in this part: SetCommand, AddParameter and
    ''' ExecuteCommand run stored procedures, ExecuteScalar returns one value, and ExecuteNonQuery
    ''' and FillDataSet run plain SQL text. It is a separate field from DbHelper, which SaveSale
    ''' uses for the header insert.
    ''' </summary>
    Private _db As DataAccess3
    ''' <summary>
    ''' SaveTransfer uses this key in its lookup query and as an int parameter, just as SaveSummary
    ''' uses _lastRow.
    ''' </summary>
    Private _nextRow As Integer
    ''' <summary>
    ''' SaveRecord sends this together with _firstAmount, _secondAmount and _discount, using
    ''' whatever values those fields hold at call time.
    ''' </summary>
    Private _thirdAmount As Double
    ''' <summary>
    ''' SaveRecord writes a looked-up value here, and SaveSummary and SaveTransfer parse it back
    ''' into an int parameter. Those two therefore need SaveRecord to have run first in the same
    ''' save, which is the order SaveSale uses.
    ''' </summary>
    Friend ResultLabel As Label


    ''' <summary>
    ''' Writes the detail row for header id e in three steps. First, one stored procedure call
    ''' carries the form's codes, amounts, detail-grid cells, optional dates, machine name, time and
    ''' user. Next, a scalar lookup keyed on _idLabel fills ResultLabel. Last, one SQL statement
    ''' carries InputBox19, BaseAmountBox, BaseValueBox and the id.
    ''' </summary>
    Public Sub SaveRecord(e As Integer)

        _db.SetCommand(hbqu, CommandKind.StoredProcedure)
        ' InputBox17 goes in twice: parsed to a number for this int parameter, and as trimmed text
        ' further down.
        _db.AddParameter(hbqv, SqlDataType.[int], ParseDouble(GetControlText(InputBox17)), ParamDirection.Input, True)
        ' DatePicker08's value, formatted with AppSettings.DateFormat, is the same date that
        ' SaveSummary and SaveTransfer send for their rows.
        _db.AddParameter(hbqw, SqlDataType.DateTime, FormatValue(GetPickerValue(DatePicker08), AppSettings.DateFormat), ParamDirection.Input, True)
        _db.AddParameter(hbqx, SqlDataType.[int], e, ParamDirection.Input, True)
        _db.AddParameter(hbqy, SqlDataType.[int], ToDoubleValue(GetObjectValue(GetEditValue(SelectionLookup07))), ParamDirection.Input, True)
        _db.AddParameter(hbqz, SqlDataType.[int], ToDoubleValue(GetObjectValue(GetEditValue(SelectionLookup06))), ParamDirection.Input, True)
        _db.AddParameter(hbra, SqlDataType.[int], ToDoubleValue(GetObjectValue(GetEditValue(ColorLookup))), ParamDirection.Input, True)
        _db.AddParameter(hbrb, SqlDataType.[int], ToDoubleValue(GetObjectValue(GetEditValue(CategoryLookUp))), ParamDirection.Input, True)
        _db.AddParameter(hbrc, SqlDataType.[int], ToDoubleValue(GetObjectValue(GetEditValue(AccountLookup))), ParamDirection.Input, True)
        _db.AddParameter(hbrd, SqlDataType.varchar, TrimText(GetControlText(ClassLookup)), ParamDirection.Input, True)
        _db.AddParameter(hbre, SqlDataType.varchar, TrimText(GetControlText(ProductLookup)), ParamDirection.Input, True)
        ' Both of these int parameters are the fixed value 15.
        _db.AddParameter(hbrf, SqlDataType.[int], 15, ParamDirection.Input, True)
        _db.AddParameter(hbrg, SqlDataType.[int], 15, ParamDirection.Input, True)

        ' BaseValueBox and BaseAmountBox are sent here and again in the SQL statement at the end
        ' of this method.
        _db.AddParameter(hbsb, SqlDataType.float, ParseDouble(GetControlText(BaseValueBox)), ParamDirection.Input, True)
        _db.AddParameter(hbsc, SqlDataType.float, ParseDouble(GetControlText(BaseAmountBox)), ParamDirection.Input, True)

        _db.AddParameter(hbsd, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbse, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbsf, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbsg, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbsh, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbsi, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbsj, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbsk, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbsl, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbsm, SqlDataType.float, ParseDouble(GetControlText(ExtraValueBox)), ParamDirection.Input, True)
        _db.AddParameter(hbsn, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbso, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbsp, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbsq, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbsr, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbss, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbst, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbsu, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbsv, SqlDataType.float, 0, ParamDirection.Input, True)

        _db.AddParameter(hbsx, SqlDataType.float, ParseDouble(GetControlText(InputBox02)), ParamDirection.Input, True)
        _db.AddParameter(hbsy, SqlDataType.float, ParseDouble(GetControlText(AreaBox)), ParamDirection.Input, True)
        _db.AddParameter(hbsz, SqlDataType.float, ParseDouble(GetControlText(InputBox03)), ParamDirection.Input, True)
        _db.AddParameter(hbta, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbtb, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbtc, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbtd, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbte, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbtf, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbtg, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbth, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbti, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbtj, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbtk, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbtl, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbtm, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbtn, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbto, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbtp, SqlDataType.float, 0, ParamDirection.Input, True)


        ' Reads one cell per detail-grid row, each row with its own column name; rows 0 and 4 both
        ' read column hbro.
        _db.AddParameter(hbua, SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 0, hbro))), ParamDirection.Input, True)
        _db.AddParameter(hbub, SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 1, hbrq))), ParamDirection.Input, True)
        _db.AddParameter(hbuc, SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 2, hbrs))), ParamDirection.Input, True)
        _db.AddParameter(hbud, SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 3, hbru))), ParamDirection.Input, True)
        _db.AddParameter(hbue, SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 4, hbro))), ParamDirection.Input, True)

        _db.AddParameter(hbuf, SqlDataType.float, ParseDouble(GetControlText(AdjustmentBox)), ParamDirection.Input, True)
        ' A second pass over rows 0 to 4, this time reading columns hbrv to hbrz.
        _db.AddParameter(hbug, SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 0, hbrv))), ParamDirection.Input, True)
        _db.AddParameter(hbuh, SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 1, hbrw))), ParamDirection.Input, True)
        _db.AddParameter(hbui, SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 2, hbrx))), ParamDirection.Input, True)
        _db.AddParameter(hbuj, SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 3, hbry))), ParamDirection.Input, True)
        _db.AddParameter(hbuk, SqlDataType.float, ToDoubleValue(GetObjectValue(GetRowCellValue(_detailGridView, 4, hbrz))), ParamDirection.Input, True)
        _db.AddParameter(hbul, SqlDataType.float, ParseDouble(GetControlText(DiscountBox)), ParamDirection.Input, True)
        ' InputBox19 is also the amount SaveTransfer posts and one of the values in the closing
        ' SQL statement.
        _db.AddParameter(hbum, SqlDataType.float, ParseDouble(GetControlText(InputBox19)), ParamDirection.Input, True)
        _db.AddParameter(hbun, SqlDataType.float, ParseDouble(GetControlText(GrossBox)), ParamDirection.Input, True)
        _db.AddParameter(hbuo, SqlDataType.float, ParseDouble(GetControlText(InputBox18)), ParamDirection.Input, True)
        _db.AddParameter(hbup, SqlDataType.float, ParseDouble(GetControlText(AmountTextBox)), ParamDirection.Input, True)
        _db.AddParameter(hbuq, SqlDataType.float, ParseDouble(GetControlText(DepthBox)), ParamDirection.Input, True)
        _db.AddParameter(hbur, SqlDataType.float, ParseDouble(GetControlText(InputBox08)), ParamDirection.Input, True)
        ' These amounts are taken from form fields, so the values they hold at call time are what
        ' gets stored.
        _db.AddParameter(hbus, SqlDataType.float, _firstAmount, ParamDirection.Input, True)
        _db.AddParameter(hbut, SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter(hbuu, SqlDataType.float, _secondAmount, ParamDirection.Input, True)
        _db.AddParameter(hbuv, SqlDataType.float, _discount, ParamDirection.Input, True)
        _db.AddParameter(hbuw, SqlDataType.float, _thirdAmount, ParamDirection.Input, True)
        _db.AddParameter(hbux, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbuy, SqlDataType.float, 0, ParamDirection.Input, True)
        ' AppSettings.YearId goes under hbuz, the same parameter name SaveTransfer uses for it.
        _db.AddParameter(hbuz, SqlDataType.[int], AppSettings.YearId, ParamDirection.Input, True)


        ' An unchecked DatePicker03 sends NULL. When it is checked and DatePicker04 is also
        ' checked, picker 04 supplies the time: picker 03 at 10:15 with picker 04 at 14:30 gives
        ' picker 03's day at 14:30, formatted with DateFormat plus hmj. Otherwise picker 03's own
        ' value is formatted with DateFormat alone.
        If IsPickerChecked(DatePicker03) Then
            Dim datestring As String
            If (IsPickerChecked(DatePicker04)) Then
                Dim da As DateTime = GetPickerValue(DatePicker03)
                ' Dropping picker 03's own time makes Add(TimeOfDay) land on picker 04's time;
                ' without this step, 10:15 plus 14:30 would roll over to 00:45 the next day.
                da = da.Date
                datestring = Format(da.Add(DatePicker04.Value.TimeOfDay), AppSettings.DateFormat & hmj)
            Else
                datestring = Format(DatePicker03.Value, AppSettings.DateFormat)
            End If
            Dim dtVal = datestring
            _db.AddParameter(hbva, SqlDataType.DateTime, dtVal, ParamDirection.Input, True)
        Else
            _db.AddParameter(hbvb, SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)
        End If
        ' The same rule applies to DatePicker05 and DatePicker06, with iep as the time-format
        ' suffix.
        If (DatePicker05.Checked) Then
            Dim datestring As String
            If (DatePicker06.Checked) Then
                Dim da As DateTime = DatePicker05.Value
                da = da.Date
                datestring = Format(da.Add(DatePicker06.Value.TimeOfDay), AppSettings.DateFormat & iep)
            Else
                datestring = Format(DatePicker05.Value, AppSettings.DateFormat)

            End If
            Dim dtVal = datestring
            _db.AddParameter(hbvc, SqlDataType.DateTime, dtVal, ParamDirection.Input, True)
        Else
            _db.AddParameter(hbvd, SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)

        End If
        ' DatePicker01 and DatePicker02 have no time picker: when checked they send the date
        ' formatted with DateFormat, and when unchecked they send NULL.
        If DatePicker01.Checked Then
            _db.AddParameter(hbve, SqlDataType.DateTime, Format(DatePicker01.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Else
            _db.AddParameter(hbvf, SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)

        End If
        If DatePicker02.Checked Then
            _db.AddParameter(hbvg, SqlDataType.DateTime, Format(DatePicker02.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        Else
            _db.AddParameter(hbvh, SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)
        End If
        _db.AddParameter(hbvi, SqlDataType.varchar, Trim(InputBox11.Text), ParamDirection.Input, True)
        _db.AddParameter(hbvj, SqlDataType.varchar, Trim(InputBox10.Text), ParamDirection.Input, True)
        _db.AddParameter(hbvk, SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter(hbvl, SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter(hbvm, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbvn, SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Val reads leading digits and returns 0 when there are none, so "12abc" gives 12 where
        ' CDbl would throw.
        _db.AddParameter(hbvo, SqlDataType.[int], Val(SelectionLookup08.EditValue), ParamDirection.Input, True)
        _db.AddParameter(hbvp, SqlDataType.[int], AppSettings.BranchId, ParamDirection.Input, True)
        _db.AddParameter(hbvq, SqlDataType.varchar, "", ParamDirection.Input, True)
        ' InputBox12 and InputBox06 go as nvarchar, unlike the varchar text parameters around
        ' them; SaveTransfer and SaveSummary send them again.
        _db.AddParameter(hbvr, SqlDataType.nvarchar, Trim(InputBox12.Text), ParamDirection.Input, True)
        _db.AddParameter(hbvs, SqlDataType.nvarchar, Trim(InputBox06.Text), ParamDirection.Input, True)
        ' The machine name, the local time formatted with DateFormat plus hje, and
        ' AppSettings.UserName record where and by whom the row was written.
        _db.AddParameter(hbvt, SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _db.AddParameter(hbvu, SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & hje), ParamDirection.Input, True)
        _db.AddParameter(hbvv, SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _db.AddParameter(hbvw, SqlDataType.varchar, Trim(InputBox17.Text), ParamDirection.Input, True)
        _db.AddParameter(hbvx, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbvy, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbvz, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbwa, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbwb, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbwc, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbwd, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbwe, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbwf, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbwg, SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter(iaa, SqlDataType.varchar, hbwi, ParamDirection.Input, True)
        _db.ExecuteCommand()

        ' Val keeps only the leading number of the label text, and the scalar result becomes
        ' ResultLabel's text for SaveSummary and SaveTransfer to parse.
        _sqlText = hbwj & Val(_idLabel.Text)
        ResultLabel.Text = _db.ExecuteScalar(_sqlText)


        ' Val reads a period as the decimal point whatever the culture and stops at the first
        ' other character, so "1,250.50" is sent as 1 and "1250.50" as 1250.5.
        _sqlText = hbwk & Val(InputBox19.Text) & hbwl & Val(BaseAmountBox.Text) & hbwm & Val(BaseValueBox.Text) & hbwn & Val(_idLabel.Text)
        _db.ExecuteNonQuery(_sqlText)
    End Sub

    ''' <summary>
    ''' Looks up intRenewal for _lastRow using a filter built from AppSettings.PeriodStart and
    ''' PeriodEnd and the year id. It then calls stored procedure hbww with DatePicker08's date,
    ''' that value, GrossBox's amount, AppSettings.SummaryTag, the account and a generated
    ''' description.
    ''' </summary>
    Public Sub SaveSummary()

        Dim dateFilter As String = ""
        ' Each end of the period is formatted with its own format string, hbwp and hbwr, and
        ' wrapped in fixed SQL pieces.
        dateFilter = ConcatenateStrings(New String() {hbwo, FormatValue(AppSettings.PeriodStart, hbwp), hbwq, FormatValue(AppSettings.PeriodEnd, hbwr), hbws})


        Dim intRenewal As Integer = 0

        ' _lastRow, the date filter and AppSettings.YearId are spliced into the query as text, and
        ' the single value returned becomes intRenewal.
        _sqlText = ConcatenateStrings(New String() {hbwt, IntToString(_lastRow), hbwu, dateFilter, hbwv, IntToString(AppSettings.YearId)})
        intRenewal = ObjectToInt(_db.ExecuteScalar(_sqlText))


        _db.SetCommand(hbww, CommandKind.StoredProcedure)
        ' DatePicker08's date fills both date parameters.
        _db.AddParameter(hbwx, SqlDataType.DateTime, FormatValue(GetPickerValue(DatePicker08), AppSettings.DateFormat), ParamDirection.Input, True)
        _db.AddParameter(hbwy, SqlDataType.DateTime, FormatValue(GetPickerValue(DatePicker08), AppSettings.DateFormat), ParamDirection.Input, True)
        _db.AddParameter(hbwz, SqlDataType.[int], _lastRow, ParamDirection.Input, True)
        _db.AddParameter(hbxa, SqlDataType.[int], intRenewal, ParamDirection.Input, True)
        _db.AddParameter(hbxb, SqlDataType.[int], 0, ParamDirection.Input, True)
        ' GrossBox's amount is sent in three parameters and again inside the description text.
        _db.AddParameter(hbxc, SqlDataType.float, ParseDouble(GetControlText(GrossBox)), ParamDirection.Input, True)
        _db.AddParameter(hbxd, SqlDataType.[int], AppSettings.SummaryTag, ParamDirection.Input, True)
        _db.AddParameter(hbxe, SqlDataType.float, ParseDouble(GetControlText(GrossBox)), ParamDirection.Input, True)
        ' The account id is sent in two parameters, hbxf and hbxx, and the account's text in hbxy.
        _db.AddParameter(hbxf, SqlDataType.[int], ToDoubleValue(GetObjectValue(GetEditValue(AccountLookup))), ParamDirection.Input, True)
        ' The description joins fixed pieces with the code prefix, SelectionLookup07, ClassLookup,
        ' ProductLookup and the gross amount, all read untrimmed; only InputBox06 below is
        ' trimmed.
        _db.AddParameter(hbxg, SqlDataType.varchar, ConcatenateStrings(New String() {hbxh, GetControlText(CodePrefixBox), hbxi, GetControlText(SelectionLookup07), hbxj, GetControlText(ClassLookup), hbxk, GetControlText(ProductLookup), hbxl, DoubleToString(ParseDouble(GetControlText(GrossBox)))}), ParamDirection.Input, True)
        _db.AddParameter(hbxm, SqlDataType.varchar, TrimText(GetControlText(InputBox06)), ParamDirection.Input, True)
        _db.AddParameter(hbxn, SqlDataType.varchar, GetControlText(InputBox17), ParamDirection.Input, True)
        _db.AddParameter(hbxo, SqlDataType.[int], 0, ParamDirection.Input, True)
        ' This is the ResultLabel value that SaveRecord filled in, parsed into an int parameter.
        _db.AddParameter(hbxp, SqlDataType.[int], ParseDouble(GetControlText(ResultLabel)), ParamDirection.Input, True)
        _db.AddParameter(hbxq, SqlDataType.varchar, hbxr, ParamDirection.Input, True)
        _db.AddParameter(hbxs, SqlDataType.float, ParseDouble(GetControlText(GrossBox)), ParamDirection.Input, True)
        _db.AddParameter(hbxt, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbxu, SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter(hbxv, SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter(hbxw, SqlDataType.[int], 0, ParamDirection.Input, True)
        _db.AddParameter(hbxx, SqlDataType.[int], ToDoubleValue(GetObjectValue(GetEditValue(AccountLookup))), ParamDirection.Input, True)
        _db.AddParameter(hbxy, SqlDataType.varchar, GetControlText(AccountLookup), ParamDirection.Input, True)
        ' When AppSettings.EntryMode compares equal to hbxz, hbya gets hbyc and hbyd gets
        ' DatePicker08's date; otherwise hbyb gets hbye and hbyf gets NULL.
        If (CompareStrings(AppSettings.EntryMode, hbxz, False) = 0) Then
            _db.AddParameter(hbya, SqlDataType.varchar, hbyc, ParamDirection.Input, True)
            _db.AddParameter(hbyd, SqlDataType.DateTime, FormatValue(GetPickerValue(DatePicker08), AppSettings.DateFormat), ParamDirection.Input, True)
        Else
            _db.AddParameter(hbyb, SqlDataType.varchar, hbye, ParamDirection.Input, True)
            _db.AddParameter(hbyf, SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)
        End If

        ' Machine name, local time formatted with DateFormat plus hbyi, and the user name under
        ' hbvv, the same parameter name SaveRecord uses.
        _db.AddParameter(hbyg, SqlDataType.varchar, GetComputerName(My.Computer), ParamDirection.Input, True)
        _db.AddParameter(hbyh, SqlDataType.DateTime, System.DateTime.Now.ToString(JoinStrings(AppSettings.DateFormat, hbyi)), ParamDirection.Input, True)
        _db.AddParameter(hbvv, SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _db.AddParameter(hbyk, SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter(hbyl, SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter(hbym, SqlDataType.[int], AppSettings.YearId, ParamDirection.Input, True)
        _db.AddParameter(hbyn, SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Mirrors SaveSummary for the category: keyed on _nextRow, it sends InputBox19's amount,
    ''' CategoryLookUp and AppSettings.TransferTag to stored procedure hbyt.
    ''' </summary>
    Public Sub SaveTransfer()
        Dim dateFilter As String = ""

        ' Unlike SaveSummary, both ends of the period use the same format string, hbyp.
        dateFilter = ConcatenateStrings(New String() {hbyo, FormatValue(AppSettings.PeriodStart, hbyp), hbwq, FormatValue(AppSettings.PeriodEnd, hbyp), hbyq})

        Dim intRenewal As Integer = 0

        ' Same lookup shape as SaveSummary, with hbyr and hbys around _nextRow; the hbwu piece
        ' between the key and the date filter is shared with it.
        _sqlText = ConcatenateStrings(New String() {hbyr, IntToString(_nextRow), hbwu, dateFilter, hbys, IntToString(AppSettings.YearId)})
        intRenewal = ObjectToInt(_db.ExecuteScalar(_sqlText))


        _db.SetCommand(hbyt, CommandKind.StoredProcedure)
        _db.AddParameter(hbyu, SqlDataType.DateTime, FormatValue(GetPickerValue(DatePicker08), AppSettings.DateFormat), ParamDirection.Input, True)
        _db.AddParameter(hbyv, SqlDataType.DateTime, FormatValue(GetPickerValue(DatePicker08), AppSettings.DateFormat), ParamDirection.Input, True)
        _db.AddParameter(hbyw, SqlDataType.[int], _nextRow, ParamDirection.Input, True)
        ' Reuses SaveSummary's parameter name hbxa for the intRenewal value.
        _db.AddParameter(hbxa, SqlDataType.[int], intRenewal, ParamDirection.Input, True)
        _db.AddParameter(hbyx, SqlDataType.[int], 0, ParamDirection.Input, True)
        ' InputBox19's amount fills three parameters and also ends the generated description.
        _db.AddParameter(hbyy, SqlDataType.float, ParseDouble(GetControlText(InputBox19)), ParamDirection.Input, True)
        _db.AddParameter(hbyz, SqlDataType.[int], ToDoubleValue(GetObjectValue(GetEditValue(CategoryLookUp))), ParamDirection.Input, True)
        _db.AddParameter(hbza, SqlDataType.float, ParseDouble(GetControlText(InputBox19)), ParamDirection.Input, True)
        _db.AddParameter(hbzb, SqlDataType.[int], AppSettings.TransferTag, ParamDirection.Input, True)
        _db.AddParameter(hbzc, SqlDataType.float, ParseDouble(GetControlText(InputBox19)), ParamDirection.Input, True)
        _db.AddParameter(hbzd, SqlDataType.varchar, TrimText(GetControlText(InputBox12)), ParamDirection.Input, True)
        _db.AddParameter(hbze, SqlDataType.varchar, ConcatenateStrings(New String() {hbzf, GetControlText(CodePrefixBox), hbxi, GetControlText(SelectionLookup07), hbzg, GetControlText(ClassLookup), hbzh, GetControlText(ProductLookup), hbzi, DoubleToString(ParseDouble(GetControlText(InputBox19)))}), ParamDirection.Input, True)
        _db.AddParameter(hbzj, SqlDataType.varchar, GetControlText(InputBox17), ParamDirection.Input, True)
        _db.AddParameter(hbzk, SqlDataType.[int], 0, ParamDirection.Input, True)
        ' Sends the same ResultLabel value that SaveSummary sends, under the same parameter name
        ' hbxp.
        _db.AddParameter(hbxp, SqlDataType.[int], ParseDouble(GetControlText(ResultLabel)), ParamDirection.Input, True)
        _db.AddParameter(hbzl, SqlDataType.varchar, GetComputerName(My.Computer), ParamDirection.Input, True)
        _db.AddParameter(hbvu, SqlDataType.DateTime, System.DateTime.Now.ToString(JoinStrings(AppSettings.DateFormat, hbzn)), ParamDirection.Input, True)
        _db.AddParameter(hbzo, SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _db.AddParameter(hbzp, SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter(hbzq, SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter(hbuz, SqlDataType.[int], AppSettings.YearId, ParamDirection.Input, True)
        _db.AddParameter(hbzs, SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Writes item lines for entryId. It resolves pacId from the region type and a second id from
    ''' whereClause, calls InsertSecondaryRecord, reads a number and runs stored procedure iaf. It
    ''' then writes three sums keyed on entryId and BalanceBox's amount, and finally builds one SQL
    ''' statement from the rows of a query on entryId and runs it with pacThcId.
    ''' </summary>
    Public Sub SaveItemLines(entryId As Integer, referenceId As Integer, description As String, whereClause As String, remarks As String)
        Dim typeValue As Object
        Dim pacId As Integer = 0
        Dim intOuterId As Integer = 0
        Dim selectedId As Integer = 0
        ' The region type is read from column hbzt of the _regionDataSet row at ChoiceBox02's
        ' selected index.
        typeValue = GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(_regionDataSet), 0)), GetSelectedIndex(ChoiceBox02)), hbzt)

        ' Types 4, 12 and 32 query with hbzu and the region value, type 13 queries with hbzv, and
        ' any other type runs hbzw without the region value. All three branches take intOuterId
        ' from AccountLookup and selectedId from ChoiceBox02.
        If ObjectToBool(ObjectToBool(CompareObjectsEqual(typeValue, 4, False)) OrElse ObjectToBool(CompareObjectsEqual(typeValue, 12, False)) OrElse ObjectToBool(CompareObjectsEqual(typeValue, 32, False))) Then
            _sqlText = ObjectToString(ConcatenateObjects(hbzu, GetSelectedValue(ChoiceBox02)))
            pacId = ObjectToInt(_db.ExecuteScalar(_sqlText))
            intOuterId = ObjectToInt(GetEditValue(AccountLookup))
            selectedId = ObjectToInt(GetSelectedValue(ChoiceBox02))

        ElseIf ObjectsEqualConditional(typeValue, 13, False) Then
            _sqlText = ObjectToString(ConcatenateObjects(hbzv, GetSelectedValue(ChoiceBox02)))
            pacId = ObjectToInt(_db.ExecuteScalar(_sqlText))
            intOuterId = ObjectToInt(GetEditValue(AccountLookup))
            selectedId = ObjectToInt(GetSelectedValue(ChoiceBox02))
        Else
            _sqlText = hbzw
            pacId = ObjectToInt(_db.ExecuteScalar(_sqlText))
            intOuterId = ObjectToInt(GetEditValue(AccountLookup))
            selectedId = ObjectToInt(GetSelectedValue(ChoiceBox02))
        End If
        Dim intLHSID As Integer = 0
        ' whereClause is appended to the query exactly as the caller passes it.
        _sqlText = ConcatenateFour(hbzx, IntToString(pacId), hbwu, whereClause)
        intLHSID = ObjectToInt(_db.ExecuteScalar(_sqlText))


        ' InsertSecondaryRecord receives both looked-up ids plus entryId and remarks, and runs
        ' before the number below is read.
        InsertSecondaryRecord(pacId, intOuterId, selectedId, intLHSID, entryId, remarks)

        ' The query combines pacId, intLHSID, the year id, the machine name and the user name; its
        ' result is passed to iaf.
        _sqlText = ConcatenateStrings(New String() {hbzz, IntToString(pacId), iab, IntToString(intLHSID), hbwv, IntToString(AppSettings.YearId), iac, GetComputerName(My.Computer), iad, AppSettings.UserName, iae})
        Dim intOurLRNumber As Integer = ObjectToInt(_db.ExecuteScalar(_sqlText))
        _db.SetCommand(iaf, CommandKind.StoredProcedure)
        _db.AddParameter(iag, SqlDataType.[int], 0, ParamDirection.Input, True)
        _db.AddParameter(iah, SqlDataType.[int], entryId, ParamDirection.Input, True)
        _db.AddParameter(iai, SqlDataType.[int], intOurLRNumber, ParamDirection.Input, True)
        _db.AddParameter(iaj, SqlDataType.[int], pacId, ParamDirection.Input, True)


        _db.AddParameter(iak, SqlDataType.[int], 0, ParamDirection.Input, True)
        ' BalanceBox's amount goes to iaf here and is written twice more in the statement after
        ' the sums.
        _db.AddParameter(ial, SqlDataType.float, ParseDouble(GetControlText(BalanceBox)), ParamDirection.Input, True)
        _db.AddParameter(iam, SqlDataType.[int], 0, ParamDirection.Input, True)
        _db.AddParameter(ian, SqlDataType.varchar, iao, ParamDirection.Input, True)
        _db.AddParameter(iap, SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.ExecuteCommand()

        ' Three scalar lookups keyed on entryId, each converted with ObjectToDouble, are written
        ' back together in one statement for entryId; the commission and TDS lookups share the
        ' suffix ibh, while the amount lookup ends with ibf.
        Dim intClassificationAmount As Double = 0
        Dim intClassificationComission As Double = 0
        Dim intClassificationTDS As Double = 0

        _sqlText = ConcatenateThree(ibe, IntToString(entryId), ibf)
        intClassificationAmount = ObjectToDouble(_db.ExecuteScalar(_sqlText))
        _sqlText = ConcatenateThree(ibg, IntToString(entryId), ibh)
        intClassificationComission = ObjectToDouble(_db.ExecuteScalar(_sqlText))
        _sqlText = ConcatenateThree(ibi, IntToString(entryId), ibh)
        intClassificationTDS = ObjectToDouble(_db.ExecuteScalar(_sqlText))
        _sqlText = ConcatenateStrings(New String() {ibj, DoubleToString(intClassificationAmount), ibk, DoubleToString(intClassificationComission), ibl, DoubleToString(intClassificationTDS), ibm, IntToString(entryId)})
        _db.ExecuteNonQuery(_sqlText)

        _sqlText = ConcatenateStrings(New String() {ibn, DoubleToString(ParseDouble(GetControlText(BalanceBox))), ibo, DoubleToString(ParseDouble(GetControlText(BalanceBox))), ibm, IntToString(entryId)})
        _db.ExecuteNonQuery(_sqlText)

        ' pacThcId comes from a query on the region value, referenceId and entryId, and the
        ' statement built below is run with it.
        _sqlText = ObjectToString(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ibp, GetSelectedValue(ChoiceBox02)), ibq), referenceId), ibr), entryId))

        Dim pacThcId As Integer = ObjectToInt(_db.ExecuteScalar(_sqlText))
        Dim tmpSql As String = ""

        ' dtChkClassification is a local set filled by FillDataSet, and only its first table is
        ' read.
        Dim dtChkClassification As DataSet = CreateDataSet()
        _sqlText = ConcatenateThree(ibs, IntToString(entryId), ibt)
        _db.FillDataSet(_sqlText, dtChkClassification)

        ' For each row of that table, row 0 starts tmpSql afresh and later rows append to it; in
        ' each row a zero-or-not test picks between two fragment shapes, with row 0 testing column
        ' ice and later rows testing hbwh. Three rows give one starting fragment plus two appended
        ' ones, and no rows leave tmpSql at its initial value.
        For i As Integer = 0 To (GetCollectionCount(GetDataRows(GetTableAt(GetDataTables(dtChkClassification), 0))) - 1)
            If Not i = 0 Then
                If Not ObjectsEqualConditional(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(dtChkClassification), 0)), i), hbwh), 0, False) Then
                    ' For a non-zero hbwh, appends ibu, column ibv, ibw, column ibx, iby, the hbwh
                    ' value and ibz.
                    tmpSql = ObjectToString(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(JoinStrings(tmpSql, ibu), GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(dtChkClassification), 0)), i), ibv)), ibw), GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(dtChkClassification), 0)), i), ibx)), iby), GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(dtChkClassification), 0)), i), hbwh)), ibz))
                Else
                    ' For a zero hbwh, appends ica, column icb, icc, column ibx and icd.
                    tmpSql = ObjectToString(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(JoinStrings(tmpSql, ica), GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(dtChkClassification), 0)), i), icb)), icc), GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(dtChkClassification), 0)), i), ibx)), icd))
                End If
            Else
                If Not ObjectsEqualConditional(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(dtChkClassification), 0)), i), ice), 0, False) Then
                    ' For a non-zero ice on row 0, starts with column icf, then icm, column ibx,
                    ' ich, column ici and icj.
                    tmpSql = ObjectToString(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(dtChkClassification), 0)), i), icf), icm), GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(dtChkClassification), 0)), i), ibx)), ich), GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(dtChkClassification), 0)), i), ici)), icj))
                Else
                    ' For a zero ice on row 0, starts with column icn, then ico, column icg and
                    ' ibz.
                    tmpSql = ObjectToString(ConcatenateObjects(ConcatenateObjects(ConcatenateObjects(GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(dtChkClassification), 0)), i), icn), ico), GetRowItem(GetDataRowAt(GetDataRows(GetTableAt(GetDataTables(dtChkClassification), 0)), i), icg)), ibz))
                End If
            End If
        Next

        ' The finished fragments sit between ick and icl, followed by pacThcId.
        _sqlText = ConcatenateFour(ick, tmpSql, icl, IntToString(pacThcId))

        _db.ExecuteNonQuery(_sqlText)
        ' ChoiceBox01 is unchecked once all the lines are written.
        SetCheckedState(ChoiceBox01, False)
    End Sub


End Class

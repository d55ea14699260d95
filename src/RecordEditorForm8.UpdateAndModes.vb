Partial Public Class RecordEditorForm8
    Inherits Form

    ''' <summary>
    ''' Holds the count that InitializeForm gets from CountMatches. SaveRecord2 and RemoveRecord use
    ''' it, together with the numeric code from _codeLabel and AppSettings.UnitCode, to pick out
    ''' summary and detail rows. It is computed only once, in InitializeForm, so it keeps that value
    ''' for every later save or removal until InitializeForm runs again.
    ''' </summary>
    Private _matchCount As Integer
    ''' <summary>
    ''' InitializeForm builds this from AppSettings.PeriodStart and AppSettings.PeriodEnd, each
    ''' formatted with a pattern and placed between fixed query pieces.
    ''' </summary>
    Private _periodFilter As String
    ''' <summary>
    ''' InitializeForm builds this from the same period bounds, and SaveRecord2 passes it to
    ''' InsertSummary and InsertDetail when no matching row exists yet. SaveRecord2 therefore relies
    ''' on InitializeForm having run first; otherwise the inserts receive Nothing here.
    ''' </summary>
    Private _periodCondition As String

    ''' <summary>
    ''' Saves the record in a fixed order. First it runs a series of count checks, each of which
    ''' stops with a message before anything is written. Then it calls a stored procedure, exports
    ''' the grid rows, and runs an update keyed like the second check. Next it inserts, updates or
    ''' clears the summary and detail rows according to the earlier counts. Last it runs extra
    ''' statements that depend on a field of the selected lookup row.
    ''' </summary>
    Public Sub SaveRecord2()
        ' These hold the scalar row counts from the summary and detail checks. After those checks
        ' only 0 or 1 can remain, which later selects insert (0) or update (1).
        Dim summaryCount As Integer = 0
        Dim detailCount As Integer = 0
        ' An empty action code stops the save with a message before any database call is made.
        If CompareStrings(GetActionCode(), "", False) = 0 Then
            ShowMessage([Module].ur(Of String)(3292580429UI), MsgBoxStyle.Information, Nothing)
            Return
        End If
        ' The code label text is passed through ParseNumber and DoubleToText, so the query gets
        ' numeric text rather than the raw label contents. The same conversion is repeated for
        ' every key built from _codeLabel in this file.
        _sqlText = AppendText([Module].up(Of String)(1348559639UI), DoubleToText(ParseNumber(GetControlText(_codeLabel))))
        ' The check continues only when exactly one row is counted. Zero rows and duplicates both
        ' end the save here.
        If ObjectToInt(_database.ExecuteScalar(_sqlText)) <> 1 Then
            ShowMessage([Module].ur(Of String)(1473234945UI), MsgBoxStyle.Information, Nothing)
            Return
        End If
        ' The second check keys on the code, TextBox8 and the action code. The update after the
        ' stored procedure uses the same three values, so it targets the row confirmed here to
        ' exist exactly once.
        _sqlText = JoinStrings(New String() {[Module].up(Of String)(2734155514UI), DoubleToText(ParseNumber(GetControlText(_codeLabel))), [Module].ur(Of String)(2606407401UI), GetControlText(TextBox8), [Module].ut(Of String)(477316574UI), GetActionCode()})
        If ObjectToInt(_database.ExecuteScalar(_sqlText)) <> 1 Then
            ShowMessage([Module].us(Of String)(3951093464UI), MsgBoxStyle.Information, Nothing)
            Return
        End If
        ' Counts summary rows for this code, _matchCount and unit. More than one is treated as
        ' ambiguous and stops the save. A count of 0 or 1 is kept for the insert-or-update choice
        ' further down.
        _sqlText = JoinStrings(New String() {[Module].uq(Of String)(2782120415UI), DoubleToText(ParseNumber(GetControlText(_codeLabel))), [Module].up(Of String)(821374577UI), IntToText(_matchCount), [Module].ur(Of String)(2691744285UI), AppSettings.UnitCode})
        summaryCount = ObjectToInt(_database.ExecuteScalar(_sqlText))
        If summaryCount > 1 Then
            ShowMessage([Module].us(Of String)(1565155098UI), MsgBoxStyle.Information, Nothing)
            Return
        End If
        ' Same rule for detail rows: two or more stop the save, while 0 or 1 is kept in
        ' detailCount.
        _sqlText = JoinStrings(New String() {[Module].up(Of String)(745029140UI), DoubleToText(ParseNumber(GetControlText(_codeLabel))), [Module].uq(Of String)(176348796UI), IntToText(_matchCount), [Module].us(Of String)(1523124137UI), AppSettings.UnitCode})
        detailCount = ObjectToInt(_database.ExecuteScalar(_sqlText))
        If detailCount > 1 Then
            ShowMessage([Module].up(Of String)(351164051UI), MsgBoxStyle.Information, Nothing)
            Return
        End If
        ' Reads a field from the first table of LookupDataSet at the row whose position equals
        ' ComboBox4's selected index. The combo's item order is expected to match that table's row
        ' order.
        Dim lookupType As Object = GetRowField(GetRowAt(GetTableRows(GetTableAt(GetTableCollection(LookupDataSet), 0)), GetSelectedIndex(ComboBox4)), [Module].uq(Of String)(1731174597UI))
        ' Each branch below fills one of two groups of four slots from RatioBox, ExtraBox,
        ' ShareBox and FeeBox: either 3, 4, 7, 8 or 1, 2, 5, 6. The other four slots stay 0. If
        ' lookupType matches no branch, all eight stay 0, the same result as the last branch.
        Dim amount1 As Double = 0
        Dim amount2 As Double = 0
        Dim amount3 As Double = 0
        Dim amount4 As Double = 0
        Dim amount5 As Double = 0
        Dim amount6 As Double = 0
        Dim amount7 As Double = 0
        Dim amount8 As Double = 0
        If ConditionalEqual(lookupType, [Module].us(Of String)(4260220559UI), False) Then
            amount1 = 0
            amount2 = 0
            ' The ratio is formatted with a pattern and parsed back to a Double, so the stored
            ' value carries only the precision that pattern keeps. The pattern can differ between
            ' branches; the share in the next lines follows the same route.
            amount3 = ParseDouble(FormatValue(ParseNumber(GetControlText(RatioBox)), [Module].up(Of String)(2413454263UI)))
            amount4 = ParseNumber(GetControlText(ExtraBox))
            amount5 = 0
            amount6 = 0
            amount7 = ParseDouble(FormatValue(ParseNumber(GetControlText(ShareBox)), [Module].ut(Of String)(289933544UI)))
            amount8 = ParseNumber(GetControlText(FeeBox))
        ElseIf ConditionalEqual(lookupType, [Module].up(Of String)(598901941UI), False) Then
            amount1 = ParseDouble(FormatValue(ParseNumber(GetControlText(RatioBox)), [Module].ur(Of String)(2593578110UI)))
            amount2 = ParseNumber(GetControlText(ExtraBox))
            amount3 = 0
            amount4 = 0
            amount5 = ParseDouble(FormatValue(ParseNumber(GetControlText(ShareBox)), [Module].ut(Of String)(289933544UI)))
            amount6 = ParseNumber(GetControlText(FeeBox))
            amount7 = 0
            amount8 = 0
        ElseIf ConditionalEqual(lookupType, [Module].uq(Of String)(6833245UI), False) Then
            amount1 = 0
            amount2 = 0
            amount3 = ParseDouble(FormatValue(ParseNumber(GetControlText(RatioBox)), [Module].us(Of String)(630989048UI)))
            amount4 = ParseNumber(GetControlText(ExtraBox))
            amount5 = 0
            amount6 = 0
            amount7 = ParseDouble(FormatValue(ParseNumber(GetControlText(ShareBox)), [Module].us(Of String)(630989048UI)))
            amount8 = ParseNumber(GetControlText(FeeBox))
        ElseIf ConditionalEqual(lookupType, [Module].uq(Of String)(1738274147UI), False) Then
            amount1 = ParseDouble(FormatValue(ParseNumber(GetControlText(RatioBox)), [Module].us(Of String)(630989048UI)))
            amount2 = ParseNumber(GetControlText(ExtraBox))
            amount3 = 0
            amount4 = 0
            amount5 = ParseDouble(FormatValue(ParseNumber(GetControlText(ShareBox)), [Module].us(Of String)(630989048UI)))
            amount6 = ParseNumber(GetControlText(FeeBox))
            amount7 = 0
            amount8 = 0
        ElseIf ObjectToBool(ObjectToBool(CompareObjectsEqual(lookupType, [Module].us(Of String)(3585625817UI), False)) OrElse ObjectToBool(CompareObjectsEqual(lookupType, [Module].uq(Of String)(1500535435UI), False))) Then
            amount1 = 0
            amount2 = 0
            amount3 = 0
            amount4 = 0
            amount5 = 0
            amount6 = 0
            amount7 = 0
            amount8 = 0
        End If
        ' Sets up a stored-procedure call. Every value below is bound as a named input parameter,
        ' so nothing from the form is spliced into this command's text.
        _database.SetCommand([Module].ut(Of String)(1239943307UI), CommandKind.StoredProcedure)
        _database.AddParameter([Module].uq(Of String)(1742862145UI), SqlDataType.varchar, GetControlText(CategoryCombo), ParamDirection.Input, True)
        ' Date parameters receive the picker's displayed text, not its value. Turning that text
        ' into a DateTime is left to the data layer.
        _database.AddParameter([Module].uq(Of String)(2905755986UI), SqlDataType.DateTime, GetControlText(_endDatePicker), ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(2084605007UI), SqlDataType.int, ParseNumber(GetControlText(LabelField3)), ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(3217838679UI), SqlDataType.int, ParseNumber(GetControlText(LabelField11)), ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(2585638881UI), SqlDataType.varchar, TrimText(GetControlText(CustomerBox)), ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(2889284592UI), SqlDataType.DateTime, GetControlText(_startDatePicker), ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(314173118UI), SqlDataType.float, ParseNumber(GetControlText(DaysBox)), ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(1360396784UI), SqlDataType.DateTime, GetControlText(DatePicker1), ParamDirection.Input, True)
        ' ComboBox4's selected value goes in directly here, while lookupType above came from the
        ' same combo's index into LookupDataSet.
        _database.AddParameter([Module].uq(Of String)(3399941836UI), SqlDataType.int, GetObjectValue(GetSelectedValue(ComboBox4)), ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(972505330UI), SqlDataType.float, ParseNumber(GetControlText(BaseBox)), ParamDirection.Input, True)
        ' The amounts are added in the order 3, 4, 7, 8, 1, 2, 5, 6. Each one is paired with its
        ' own parameter name, so the numbering of the locals does not follow the order in which
        ' they are added.
        _database.AddParameter([Module].up(Of String)(3695399211UI), SqlDataType.float, amount3, ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(1394209070UI), SqlDataType.float, amount4, ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(2995078340UI), SqlDataType.float, amount7, ParamDirection.Input, True)
        _database.AddParameter([Module].us(Of String)(945402319UI), SqlDataType.float, amount8, ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(3009920734UI), SqlDataType.float, amount1, ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(3930410705UI), SqlDataType.float, amount2, ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(2928342957UI), SqlDataType.float, amount5, ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(2266510937UI), SqlDataType.float, amount6, ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(1390220352UI), SqlDataType.float, ParseNumber(GetControlText(DecimalBox)), ParamDirection.Input, True)
        _database.AddParameter([Module].us(Of String)(695492964UI), SqlDataType.float, ParseNumber(GetControlText(GrandBox)), ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(2075328578UI), SqlDataType.int, ParseNumber(GetControlText(LabelField20)), ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(2251493496UI), SqlDataType.int, ParseNumber(GetControlText(CountLabel)), ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(1829980122UI), SqlDataType.float, ParseNumber(GetControlText(FinalBox)), ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(59999315UI), SqlDataType.float, ParseNumber(GetControlText(RateBox)), ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(1640062218UI), SqlDataType.float, ParseNumber(GetControlText(SubtotalBox)), ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(1274553179UI), SqlDataType.float, ParseNumber(GetControlText(TextBox17)), ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(2503399902UI), SqlDataType.float, ParseNumber(GetControlText(MarginBox)), ParamDirection.Input, True)
        _database.AddParameter([Module].us(Of String)(10009541UI), SqlDataType.float, ParseNumber(GetControlText(TextBox12)), ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(2832047870UI), SqlDataType.float, ParseNumber(GetControlText(ProfitBox)), ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(1289501529UI), SqlDataType.float, ParseNumber(GetControlText(BrandBox)), ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(50519158UI), SqlDataType.float, ParseNumber(GetControlText(TaxBox)), ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(807238450UI), SqlDataType.float, ParseNumber(GetControlText(TextBox14)), ParamDirection.Input, True)
        _database.AddParameter([Module].us(Of String)(3810608761UI), SqlDataType.float, ParseNumber(GetControlText(TextBox14)), ParamDirection.Input, True)
        ' This value is GrandBox minus a named cell of GridSecondary's current row. For example,
        ' GrandBox 500 with a cell value of 320 sends 180. It depends on the grid still having a
        ' current row, even though the grid is disabled during entry.
        _database.AddParameter([Module].ut(Of String)(2701901562UI), SqlDataType.float, ParseNumber(GetControlText(GrandBox)) - ObjectToNumber(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetCurrentRow(GridSecondary)), [Module].uq(Of String)(1890560909UI))))), ParamDirection.Input, True)
        ' From here on, most parameters are fixed empty strings or zeros. The exceptions are
        ' TextBox2, TextBox1, the user id and the record code.
        _database.AddParameter([Module].ur(Of String)(1315551734UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(3905413819UI), SqlDataType.varchar, TrimText(GetControlText(TextBox2)), ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(1241914651UI), SqlDataType.varchar, TrimText(GetControlText(TextBox1)), ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(3590627205UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(325605869UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(3164793918UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(413353167UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(1330500084UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(750693942UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].us(Of String)(1836734412UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(3425664507UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(3746328496UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(258500975UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(3008954862UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(740356980UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(683167180UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(2132331275UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].us(Of String)(1097989844UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(1987773184UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(2874442198UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(3249208258UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(3908310272UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(4140425313UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(3969055590UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(257121028UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(2450537040UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].us(Of String)(1650797838UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].us(Of String)(3428909202UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(1392412543UI), SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        ' The record code is sent a second time, here as an int parameter. The query checks above
        ' use its text form.
        _database.AddParameter([Module].us(Of String)(2011263757UI), SqlDataType.int, ParseNumber(GetControlText(_codeLabel)), ParamDirection.Input, True)
        ' The procedure runs before the grid export and all the text updates that follow. If a
        ' later statement fails, this call has already been executed.
        _database.ExecuteCommand()
        ' The code is rounded and converted to Integer before it is handed to ExportGridRows.
        ExportGridRows(CInt(RoundNumber(ParseNumber(GetControlText(_codeLabel)))))
        ' The update combines the period dates (formatted from the picker values) with BaseBox,
        ' LabelField3, LabelField11, GrandBox, TextBox1, the customer and the start picker text.
        ' BaseBox appears twice. The row is chosen by code, TextBox8 and action code.
        _sqlText = JoinStrings(New String() {[Module].up(Of String)(2954762513UI), FormatValue(GetPickerValue(_startDatePicker), [Module].ur(Of String)(3951897083UI)), [Module].ur(Of String)(4209865528UI), FormatValue(GetPickerValue(_endDatePicker), [Module].uq(Of String)(1992396207UI)), [Module].ur(Of String)(274464801UI), DoubleToText(ParseNumber(GetControlText(BaseBox))), [Module].ur(Of String)(742355049UI), DoubleToText(ParseNumber(GetControlText(LabelField3))), [Module].uq(Of String)(1270066233UI), DoubleToText(ParseNumber(GetControlText(BaseBox))), [Module].up(Of String)(1063890632UI), DoubleToText(ParseNumber(GetControlText(LabelField11))), [Module].ut(Of String)(1696360088UI), DoubleToText(ParseNumber(GetControlText(GrandBox))), [Module].ut(Of String)(1540497397UI), TrimText(GetControlText(TextBox1)), [Module].us(Of String)(3038432915UI), TrimText(GetControlText(CustomerBox)), [Module].us(Of String)(2065315311UI), GetControlText(_startDatePicker), [Module].up(Of String)(2934356957UI), DoubleToText(ParseNumber(GetControlText(_codeLabel))), [Module].us(Of String)(1073771613UI), GetControlText(TextBox8), [Module].ut(Of String)(477316574UI), GetActionCode()})
        _database.ExcuteNonQuery(_sqlText)
        ' A positive TextBox14 means a summary row should exist: one is inserted through
        ' InsertSummary when none was counted, or the single existing row is updated. summaryCount
        ' cannot be above 1 here because of the early return.
        If ParseNumber(GetControlText(TextBox14)) > 0 Then
            Select Case summaryCount
                Case 0
                    InsertSummary(CInt(RoundNumber(ParseNumber(GetControlText(_codeLabel)))), "", _periodCondition)
                Case 1
                    ' This update reuses _matchCount and the unit in its key, matching the earlier
                    ' summary count query, so the row it changes is the one that was counted.
                    _sqlText = JoinStrings(New String() {[Module].ur(Of String)(1734243716UI), FormatValue(GetPickerValue(_startDatePicker), [Module].us(Of String)(635389999UI)), [Module].up(Of String)(3466133349UI), FormatValue(GetPickerValue(_endDatePicker), [Module].us(Of String)(635389999UI)), [Module].ut(Of String)(3926399067UI), IntToText(_matchCount), [Module].us(Of String)(1691247981UI), GetControlText(TextBox14), [Module].ur(Of String)(2161434857UI), DoubleToText(ParseNumber(GetControlText(LabelField11))), [Module].up(Of String)(3327953678UI), GetControlText(TextBox14), [Module].us(Of String)(2724740411UI), DoubleToText(ParseNumber(GetControlText(CountLabel))), [Module].us(Of String)(4076136664UI), TrimText(GetControlText(ReportBox)), [Module].up(Of String)(1057795802UI), DoubleToText(ParseNumber(GetControlText(FinalBox))), [Module].uq(Of String)(906010438UI), TrimText(GetControlText(CustomerBox)), [Module].us(Of String)(2065315311UI), GetControlText(_startDatePicker), [Module].uq(Of String)(787141082UI), DoubleToText(ParseNumber(GetControlText(_codeLabel))), [Module].ut(Of String)(1497840874UI), IntToText(_matchCount), [Module].ur(Of String)(2691744285UI), AppSettings.UnitCode})
                    _database.ExcuteNonQuery(_sqlText)
            End Select
        End If
        ' When TextBox14 is 0 and one summary row exists, a statement keyed by code, _matchCount
        ' and unit is run against that row. A negative TextBox14 satisfies neither this condition
        ' nor the one above, so the summary rows are left as they are. For example, -5 changes
        ' nothing.
        If ParseNumber(GetControlText(TextBox14)) = 0 AndAlso summaryCount <> 0 AndAlso summaryCount = 1 Then
            _sqlText = JoinStrings(New String() {[Module].ut(Of String)(787355614UI), DoubleToText(ParseNumber(GetControlText(_codeLabel))), [Module].ut(Of String)(1497840874UI), IntToText(_matchCount), [Module].us(Of String)(1523124137UI), AppSettings.UnitCode})
            _database.ExcuteNonQuery(_sqlText)
        End If
        ' The description joins ItemCountLabel, LabelField54 and the customer text. It is used
        ' only when an existing detail row is updated; InsertDetail receives an empty string
        ' instead.
        Dim description As String = JoinStrings(New String() {[Module].us(Of String)(3769026706UI), GetControlText(ItemCountLabel), [Module].up(Of String)(4165771397UI), GetControlText(LabelField54), [Module].us(Of String)(2393412222UI), GetControlText(CustomerBox)})
        ' The detail row follows the same rule as the summary, driven by TotalLabel: insert when
        ' there is none, update when there is one. TotalLabel is parsed as a number each time it
        ' is read.
        If ParseNumber(GetControlText(TotalLabel)) > 0 Then
            Select Case detailCount
                Case 0
                    InsertDetail(CInt(RoundNumber(ParseNumber(GetControlText(_codeLabel)))), "", _periodCondition)
                Case 1
                    ' AppSettings.LookupCode1 and the description are written into the updated
                    ' detail row, keyed by code, _matchCount and unit.
                    _sqlText = JoinStrings(New String() {[Module].uq(Of String)(3956034580UI), FormatValue(GetPickerValue(_startDatePicker), [Module].up(Of String)(3114851240UI)), [Module].us(Of String)(2550211066UI), FormatValue(GetPickerValue(_endDatePicker), [Module].uq(Of String)(1992396207UI)), [Module].us(Of String)(718130377UI), IntToText(_matchCount), [Module].us(Of String)(1691247981UI), DoubleToText(ParseNumber(GetControlText(TotalLabel))), [Module].uq(Of String)(259823845UI), DoubleToText(ParseNumber(GetControlText(LabelField11))), [Module].ur(Of String)(938572301UI), DoubleToText(ParseNumber(GetControlText(TotalLabel))), [Module].us(Of String)(2724740411UI), AppSettings.LookupCode1, [Module].ur(Of String)(2482098846UI), description, [Module].us(Of String)(807642933UI), TrimText(GetControlText(CustomerBox)), [Module].ut(Of String)(954249165UI), GetControlText(_startDatePicker), [Module].up(Of String)(2063125979UI), DoubleToText(ParseNumber(GetControlText(_codeLabel))), [Module].ut(Of String)(1497840874UI), IntToText(_matchCount), [Module].ur(Of String)(2691744285UI), AppSettings.UnitCode})
                    _database.ExcuteNonQuery(_sqlText)
            End Select
        End If
        ' Mirrors the summary rule. A zero total with one existing detail row runs a statement
        ' against that row, and a negative total leaves the rows alone.
        If ParseNumber(GetControlText(TotalLabel)) = 0 AndAlso detailCount <> 0 AndAlso detailCount = 1 Then
            _sqlText = JoinStrings(New String() {[Module].us(Of String)(375312730UI), DoubleToText(ParseNumber(GetControlText(_codeLabel))), [Module].us(Of String)(2135775822UI), IntToText(_matchCount), [Module].ur(Of String)(2691744285UI), AppSettings.UnitCode})
            _database.ExcuteNonQuery(_sqlText)
        End If
        ' A second field from the same LookupDataSet row decides whether extra statements run. If
        ' neither value below matches, the method ends after the detail step.
        Dim lookupKind As Object = GetRowField(GetRowAt(GetTableRows(GetTableAt(GetTableCollection(LookupDataSet), 0)), GetSelectedIndex(ComboBox4)), [Module].us(Of String)(3488563261UI))
        ' For this value, one statement is built from the end date (formatted with two patterns),
        ' AppSettings.LookupCode4, ExtraBox, LabelField11 and the customer, and is keyed by
        ' _firstId. The Return then skips the second check.
        If ConditionalEqual(lookupKind, [Module].uq(Of String)(2963965967UI), False) Then
            _sqlText = JoinStrings(New String() {[Module].uq(Of String)(4105113436UI), FormatValue(GetPickerValue(_endDatePicker), [Module].ur(Of String)(3951897083UI)), [Module].ut(Of String)(3650005558UI), FormatValue(GetPickerValue(_endDatePicker), [Module].uq(Of String)(1992396207UI)), [Module].up(Of String)(2291787214UI), AppSettings.LookupCode4, [Module].uq(Of String)(4090636574UI), DoubleToText(ParseNumber(GetControlText(ExtraBox))), [Module].uq(Of String)(1961055247UI), DoubleToText(ParseNumber(GetControlText(LabelField11))), [Module].up(Of String)(4138747214UI), DoubleToText(ParseNumber(GetControlText(ExtraBox))), [Module].up(Of String)(4263851291UI), TrimText(GetControlText(CustomerBox)), [Module].up(Of String)(2387558504UI), GetControlText(_startDatePicker), [Module].up(Of String)(3766710351UI), IntToText(_firstId)})
            _database.ExcuteNonQuery(_sqlText)
            Return
        End If
        ' For this value, two statements run in sequence. The first uses AppSettings.LookupCode2
        ' and _secondId, and the second uses AppSettings.LookupCode3 and _auxResult. Both are
        ' built from the end date, ExtraBox and LabelField11.
        If ConditionalEqual(lookupKind, [Module].us(Of String)(3597741226UI), False) Then
            _sqlText = JoinStrings(New String() {[Module].uq(Of String)(4105113436UI), FormatValue(GetPickerValue(_endDatePicker), [Module].ur(Of String)(3951897083UI)), [Module].uq(Of String)(3361687800UI), FormatValue(GetPickerValue(_endDatePicker), [Module].ur(Of String)(3951897083UI)), [Module].us(Of String)(1670627705UI), AppSettings.LookupCode2, [Module].ut(Of String)(744602544UI), DoubleToText(ParseNumber(GetControlText(ExtraBox))), [Module].ut(Of String)(2173204909UI), DoubleToText(ParseNumber(GetControlText(LabelField11))), [Module].up(Of String)(4138747214UI), DoubleToText(ParseNumber(GetControlText(ExtraBox))), [Module].us(Of String)(1687036662UI), TrimText(GetControlText(CustomerBox)), [Module].uq(Of String)(2860472815UI), GetControlText(_startDatePicker), [Module].uq(Of String)(1994480910UI), IntToText(_secondId)})
            _database.ExcuteNonQuery(_sqlText)
            _sqlText = JoinStrings(New String() {[Module].up(Of String)(2954762513UI), FormatValue(GetPickerValue(_endDatePicker), [Module].uq(Of String)(1992396207UI)), [Module].ut(Of String)(3650005558UI), FormatValue(GetPickerValue(_endDatePicker), [Module].ur(Of String)(3951897083UI)), [Module].ur(Of String)(2804075725UI), AppSettings.LookupCode3, [Module].ur(Of String)(592226646UI), DoubleToText(ParseNumber(GetControlText(ExtraBox))), [Module].uq(Of String)(1961055247UI), DoubleToText(ParseNumber(GetControlText(LabelField11))), [Module].uq(Of String)(1270066233UI), DoubleToText(ParseNumber(GetControlText(ExtraBox))), [Module].ur(Of String)(1785192502UI), TrimText(GetControlText(CustomerBox)), [Module].up(Of String)(2387558504UI), GetControlText(_startDatePicker), [Module].up(Of String)(3766710351UI), IntToText(_auxResult)})
            _database.ExcuteNonQuery(_sqlText)
        End If
    End Sub

    Public Sub ApplyTotals(ByVal count1 As Integer, ByVal count2 As Integer, ByVal idChuyen As Integer, ByVal dbdble1 As Double, ByVal dbdble2 As Double)
    End Sub

    ''' <summary>
    ''' Removes a record. Four count checks each stop with a message when more than one row matches;
    ''' zero or one lets removal go on, unlike SaveRecord2, which requires exactly one. The
    ''' statements then run in a fixed order with no check of their results.
    ''' </summary>
    Public Sub RemoveRecord()
        ' Keyed by the numeric code and the action code, the same pair used by the second
        ' statement after the checks.
        _sqlText = ConcatThree([Module].ur(Of String)(816958617UI), DoubleToText(ParseNumber(GetControlText(_codeLabel))), GetActionCode())
        If ObjectToInt(_database.ExecuteScalar(_sqlText)) > 1 Then
            ShowMessage([Module].up(Of String)(2167300703UI), MsgBoxStyle.Information, Nothing)
            Return
        End If
        _sqlText = AppendText([Module].us(Of String)(2341105944UI), DoubleToText(ParseNumber(GetControlText(_codeLabel))))
        If ObjectToInt(_database.ExecuteScalar(_sqlText)) > 1 Then
            ShowMessage([Module].up(Of String)(4192110123UI), MsgBoxStyle.Information, Nothing)
            Return
        End If
        ' The third and fourth checks use the code, _matchCount and unit, the same keys as
        ' SaveRecord2's summary and detail counts.
        _sqlText = JoinStrings(New String() {[Module].ur(Of String)(2581301547UI), DoubleToText(ParseNumber(GetControlText(_codeLabel))), [Module].ut(Of String)(1497840874UI), IntToText(_matchCount), [Module].us(Of String)(1523124137UI), AppSettings.UnitCode})
        If ObjectToInt(_database.ExecuteScalar(_sqlText)) > 1 Then
            ShowMessage([Module].up(Of String)(3542559616UI), MsgBoxStyle.Information, Nothing)
            Return
        End If
        _sqlText = JoinStrings(New String() {[Module].ut(Of String)(3230756201UI), DoubleToText(ParseNumber(GetControlText(_codeLabel))), [Module].ur(Of String)(1148217740UI), IntToText(_matchCount), [Module].ut(Of String)(928270587UI), AppSettings.UnitCode})
        If ObjectToInt(_database.ExecuteScalar(_sqlText)) > 1 Then
            ShowMessage([Module].uq(Of String)(473258989UI), MsgBoxStyle.Information, Nothing)
            Return
        End If
        ' From here on the statements run one after another. A failure part-way leaves the earlier
        ' statements applied, because nothing here groups or undoes them.
        _sqlText = AppendText([Module].up(Of String)(3054856765UI), DoubleToText(ParseNumber(GetControlText(_codeLabel))))
        _database.ExcuteNonQuery(_sqlText)
        _sqlText = ConcatThree([Module].up(Of String)(791948021UI), DoubleToText(ParseNumber(GetControlText(_codeLabel))), GetActionCode())
        _database.ExcuteNonQuery(_sqlText)
        _sqlText = JoinStrings(New String() {[Module].us(Of String)(1822791498UI), DoubleToText(ParseNumber(GetControlText(_codeLabel))), [Module].uq(Of String)(176348796UI), IntToText(_matchCount), [Module].us(Of String)(209275665UI)})
        _database.ExcuteNonQuery(_sqlText)
        _sqlText = JoinStrings(New String() {[Module].ur(Of String)(3203535232UI), DoubleToText(ParseNumber(GetControlText(_codeLabel))), [Module].ur(Of String)(1148217740UI), IntToText(_matchCount), [Module].up(Of String)(3166374390UI)})
        _database.ExcuteNonQuery(_sqlText)
        _sqlText = AppendText([Module].ut(Of String)(2649953183UI), DoubleToText(ParseNumber(GetControlText(_codeLabel))))
        _database.ExcuteNonQuery(_sqlText)
        ' The last statement uses _firstId, _secondId and _auxResult, the same three fields that
        ' SaveRecord2's lookup-kind statements are keyed by.
        _sqlText = JoinStrings(New String() {[Module].up(Of String)(3148076961UI), IntToText(_firstId), [Module].up(Of String)(4206165420UI), IntToText(_secondId), [Module].uq(Of String)(2918504579UI), IntToText(_auxResult), [Module].uq(Of String)(3419184913UI)})
        _database.ExcuteNonQuery(_sqlText)
    End Sub

    Public Sub ApplyFilter(ByVal filterText As String)
    End Sub

    ''' <summary>
    ''' Prepares the form for browsing. The period strings are built first because later saves pass
    ''' _periodCondition to the insert helpers. It then loads lookups, bounds the date pickers to
    ''' the configured period, computes _matchCount, and leaves only the grid, Button7 and Button2
    ''' enabled. _editMode is not set here.
    ''' </summary>
    Public Sub InitializeForm()
        _periodFilter = JoinStrings(New String() {[Module].ut(Of String)(1666640192UI), FormatValue(AppSettings.PeriodStart, [Module].up(Of String)(3114851240UI)), [Module].us(Of String)(1398953575UI), FormatValue(AppSettings.PeriodEnd, [Module].ut(Of String)(4278945421UI)), [Module].ur(Of String)(1982146832UI)})
        _periodCondition = JoinStrings(New String() {[Module].uq(Of String)(115216928UI), FormatValue(AppSettings.PeriodStart, [Module].up(Of String)(3114851240UI)), [Module].ut(Of String)(2165616949UI), FormatValue(AppSettings.PeriodEnd, [Module].ur(Of String)(3951897083UI)), [Module].up(Of String)(644330261UI)})
        LoadDefaultLookup()
        SetSelectedIndex(ComboBox5, 0)
        ' The end picker is limited to the configured period, so an end date chosen for saving
        ' falls within AppSettings.PeriodStart to PeriodEnd.
        SetMinDate(_endDatePicker, AppSettings.PeriodStart)
        SetMaxDate(_endDatePicker, AppSettings.PeriodEnd)
        ' DatePicker5 and DatePicker4 start at the two period bounds.
        SetPickerValue(DatePicker5, AppSettings.PeriodStart)
        SetPickerValue(DatePicker4, AppSettings.PeriodEnd)
        ApplyFilter()
        ' This is the only place in this file that assigns _matchCount, so every save and removal
        ' uses the value computed here.
        _matchCount = CountMatches([Module].ut(Of String)(2790938372UI))
        SetControlEnabled(GroupBoxMain, False)
        SetControlEnabled(GroupBoxFilter, False)
        SetControlEnabled(GroupBoxDetails, False)
        SetControlEnabled(ComboBox6, False)
        SetControlEnabled(Button8, False)
        SetControlEnabled(GridSecondary, True)
        SetControlEnabled(Button7, True)
        SetControlEnabled(Button6, False)
        SetControlEnabled(Button5, False)
        SetControlEnabled(Button4, False)
        SetControlEnabled(AddButton, False)
        SetControlEnabled(Button2, True)
        FocusControl(Button7)
    End Sub

    ''' <summary>
    ''' Switches to new-entry mode. It enables the input groups, locks the grid, resets the category
    ''' and other combos to their first item, and shows AppSettings.NextNumber in LabelField3. It
    ''' then fills ReferenceBox from a scalar query keyed by that number and sets _editMode to 1,
    ''' which CloseWithConfirmation treats as open work.
    ''' </summary>
    Public Sub PrepareNewEntry()
        SetControlEnabled(GroupBoxMain, True)
        SetControlEnabled(GroupBoxFilter, True)
        SetControlEnabled(GroupBoxDetails, True)
        SetControlEnabled(ComboBox6, True)
        SetControlEnabled(Button8, True)
        SetControlEnabled(GridSecondary, False)
        SetControlEnabled(_categoryComboBox, True)
        SetControlEnabled(ComboBox2, True)
        SetControlEnabled(Button7, False)
        SetControlEnabled(Button6, False)
        SetControlEnabled(Button5, True)
        SetControlEnabled(Button4, False)
        SetControlEnabled(AddButton, True)
        SetControlEnabled(Button2, True)
        SetSelectedIndex(_categoryComboBox, 0)
        SetSelectedIndex(CategoryCombo, 0)
        SetSelectedIndex(ComboBox2, 0)
        SetControlText(LabelField3, IntToText(AppSettings.NextNumber))
        _sqlText = AppendText([Module].ut(Of String)(2236342134UI), IntToText(AppSettings.NextNumber))
        ' The scalar result is converted to text for ReferenceBox, so the box shows whatever the
        ' query returns for the next number.
        SetControlText(ReferenceBox, ObjectToText(_database.ExecuteScalar(_sqlText)))
        SetControlText(TextBox30, [Module].us(Of String)(3126541698UI))
        SetSelectedIndex(ComboBox7, 0)
        SetControlText(TextBox31, [Module].up(Of String)(2287800511UI))
        SetSelectedIndex(ComboBox6, 0)
        _editMode = 1
    End Sub

    ''' <summary>
    ''' Switches to editing the selected grid row. When the current row's named cell is above 0, the
    ''' amount and rate are copied from the first row of DetailDataSet into AppSettings; otherwise
    ''' they keep their earlier values, which ClearInputs resets to 0. Unlike PrepareNewEntry, it
    ''' locks _categoryComboBox and ComboBox2 and sets _editMode to 0.
    ''' </summary>
    Public Sub ApplySelectedRow()
        If ObjectToNumber(GetObjectValue(GetCellValue(GetCellByName(GetRowCells(GetCurrentRow(GridSecondary)), [Module].up(Of String)(11305315UI))))) > 0 Then
            AppSettings.CurrentAmount = ObjectToDouble(GetRowField(GetRowAt(GetTableRows(GetTableAt(GetTableCollection(DetailDataSet), 0)), 0), [Module].ut(Of String)(4110040779UI)))
            AppSettings.CurrentRate = ObjectToDouble(GetRowField(GetRowAt(GetTableRows(GetTableAt(GetTableCollection(DetailDataSet), 0)), 0), [Module].ur(Of String)(1274645354UI)))
        End If
        SetControlEnabled(GroupBoxMain, True)
        SetControlEnabled(GroupBoxFilter, True)
        SetControlEnabled(GroupBoxDetails, True)
        SetControlEnabled(ComboBox6, True)
        SetControlEnabled(Button8, True)
        SetControlEnabled(GridSecondary, False)
        SetControlEnabled(_categoryComboBox, False)
        SetControlEnabled(ComboBox2, False)
        SetControlEnabled(Button7, False)
        SetControlEnabled(Button6, False)
        SetControlEnabled(Button5, True)
        SetControlEnabled(Button4, False)
        SetControlEnabled(AddButton, True)
        SetControlEnabled(Button2, True)
        _editMode = 0
    End Sub

    ''' <summary>
    ''' Returns to the browse layout: inputs are locked, the grid and Button7 are enabled, and focus
    ''' moves to Button7. ClearInputs runs before ApplyFilter, so the filter is applied to an
    ''' already empty form. ClearInputs also sets _editMode to -1.
    ''' </summary>
    Public Sub SetEditingLayout()
        SetControlEnabled(GroupBoxMain, False)
        SetControlEnabled(GroupBoxFilter, False)
        SetControlEnabled(GroupBoxDetails, False)
        SetControlEnabled(ComboBox6, False)
        SetControlEnabled(Button8, False)
        SetControlEnabled(GridSecondary, True)
        SetControlEnabled(Button7, True)
        SetControlEnabled(Button6, False)
        SetControlEnabled(Button5, False)
        SetControlEnabled(Button4, False)
        SetControlEnabled(AddButton, False)
        SetControlEnabled(Button2, True)
        FocusControl(Button7)
        ClearInputs()
        ApplyFilter()
    End Sub

    ''' <summary>
    ''' Uses the same control states and the same ClearInputs then ApplyFilter order as
    ''' SetEditingLayout.
    ''' </summary>
    Public Sub SetInsertingLayout()
        SetControlEnabled(GroupBoxMain, False)
        SetControlEnabled(GroupBoxFilter, False)
        SetControlEnabled(GroupBoxDetails, False)
        SetControlEnabled(ComboBox6, False)
        SetControlEnabled(Button8, False)
        SetControlEnabled(GridSecondary, True)
        SetControlEnabled(Button7, True)
        SetControlEnabled(Button6, False)
        SetControlEnabled(Button5, False)
        SetControlEnabled(Button4, False)
        SetControlEnabled(AddButton, False)
        SetControlEnabled(Button2, True)
        FocusControl(Button7)
        ClearInputs()
        ApplyFilter()
    End Sub

    ''' <summary>
    ''' Uses the same browse layout and clears the inputs, but does not call ApplyFilter afterwards.
    ''' </summary>
    Public Sub SetViewingLayout()
        SetControlEnabled(GroupBoxMain, False)
        SetControlEnabled(GroupBoxFilter, False)
        SetControlEnabled(GroupBoxDetails, False)
        SetControlEnabled(ComboBox6, False)
        SetControlEnabled(Button8, False)
        SetControlEnabled(GridSecondary, True)
        SetControlEnabled(Button7, True)
        SetControlEnabled(Button6, False)
        SetControlEnabled(Button5, False)
        SetControlEnabled(Button4, False)
        SetControlEnabled(AddButton, False)
        SetControlEnabled(Button2, True)
        FocusControl(Button7)
        ClearInputs()
    End Sub

    ''' <summary>
    ''' An _editMode of -1, set by ClearInputs, means no entry is open, so the form closes at once.
    ''' Modes 0 and 1 ask first and close only on Yes.
    ''' </summary>
    Public Sub CloseWithConfirmation()
        If _editMode = -1 Then
            CloseForm(Me)
            Return
        End If
        If ShowMessage([Module].us(Of String)(2517734655UI), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            CloseForm(Me)
        End If
    End Sub

    ''' <summary>
    ''' Clears every input. Most combos get index -1 (no selection), but ComboBox7 goes back to its
    ''' first item. The items grid rows are removed, and the summary labels get fixed texts.
    ''' _editMode is set to -1 last, so a form cleared here can be closed without a prompt.
    ''' </summary>
    Public Sub ClearInputs()
        SetSelectedIndex(_categoryComboBox, -1)
        SetSelectedIndex(CategoryCombo, -1)
        SetSelectedIndex(ComboBox2, -1)
        ClearTextBox(TextBox8)
        SetControlText(LabelField11, "")
        ClearTextBox(TextBox6)
        ClearTextBox(TextBox7)
        SetControlText(LabelField3, "")
        ClearTextBox(ReferenceBox)
        ClearTextBox(CustomerBox)
        SetSelectedIndex(ComboBox4, -1)
        ClearTextBox(DaysBox)
        ClearTextBox(TextBox2)
        ClearTextBox(TextBox1)
        SetControlText(CountLabel, "")
        ClearTextBox(CodeBox)
        ClearTextBox(NoteBox)
        ClearTextBox(FinalBox)
        ClearTextBox(RateBox)
        ClearTextBox(SubtotalBox)
        ClearTextBox(TextBox17)
        ClearTextBox(MarginBox)
        ClearTextBox(TextBox12)
        ClearTextBox(ProfitBox)
        ClearTextBox(BrandBox)
        ClearTextBox(TaxBox)
        ClearTextBox(TextBox14)
        ClearTextBox(ReportBox)
        ClearTextBox(BaseBox)
        ClearTextBox(RatioBox)
        ClearTextBox(ExtraBox)
        ClearTextBox(ShareBox)
        ClearTextBox(FeeBox)
        ClearTextBox(DecimalBox)
        ClearTextBox(GrandBox)
        SetControlText(TextBox30, "")
        SetSelectedIndex(ComboBox7, 0)
        SetControlText(TextBox31, "")
        ClearGridRows(GetGridRows(_itemsGrid))
        ' AppSettings holds these values, so the zeros set here are what any reader of
        ' AppSettings.CurrentAmount and CurrentRate sees until ApplySelectedRow sets them again.
        AppSettings.CurrentAmount = 0
        AppSettings.CurrentRate = 0
        SetControlText(LabelField47, [Module].us(Of String)(3591936502UI))
        SetControlText(CountLabel2, [Module].us(Of String)(3591936502UI))
        SetControlText(_averageLabel, [Module].us(Of String)(3591936502UI))
        ' TotalLabel is reset to its own fixed text. SaveRecord2 parses that label as a number to
        ' decide whether a detail row is kept.
        SetControlText(TotalLabel, [Module].up(Of String)(857781897UI))
        SetControlText(LabelField54, [Module].us(Of String)(3591936502UI))
        SetControlText(ItemCountLabel, [Module].us(Of String)(3591936502UI))
        _editMode = -1
    End Sub
End Class

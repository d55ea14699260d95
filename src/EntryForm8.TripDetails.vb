' Saves a trip entry and its related records, reading values from the form's controls and sending
' them through one shared DataAccess3 instance, either as stored-procedure calls or as SQL text.
' SaveEntry writes the trip row through PROCEDURE_01, using a sequence number one above a scalar
' it reads first. It then stores a row id in _amountOne and, when the amount box holds a positive
' number, calls SaveDetailLine, which runs PROCEDURE_02 and stores a scalar in _amountTwo.
' SaveDocument starts with SaveSummary (PROCEDURE_03), runs one of two header statements chosen by
' AppSettings.ConfigMode, may add a detail line and category-specific statements, then calls
' SaveItems. It ends with a statement that combines _amountOne to _amountFive with the IdLabel
' value. The _sqlText field is rebuilt before each text query; free text from the text boxes goes
' through EscapeSql, and numbers go through Val.
Partial Public Class EntryForm8
    Inherits Form

    ''' <summary>
    ''' Every method here uses this one instance, so each stored-procedure call relies on
    ''' SetCommand, then its addParameter calls, then the argument-less ExecuteNonQuery running in
    ''' that order on it.
    ''' </summary>
    Private builder As New DataAccess3
    ''' <summary>
    ''' These controls feed the save parameters: openingBox goes to SO_KM in SaveDetailLine and to
    ''' PARAM_54 in SaveSummary, and statusBox goes to Chenh_lenh, PARAM_15 and the PARAM_10 text.
    ''' </summary>
    Friend openingBox As Label
    Friend reference2Box As TextBox
    Friend statusBox As TextBox
    Friend sourceBox As TextBox
    ''' <summary>
    ''' Read as SO_KM_THUC_TE2 and KM_THUC_TE when ConfigMode is CONFIG_VALUE_01, and as PARAM_42
    ''' and PARAM_57 in SaveSummary.
    ''' </summary>
    Friend subtotal As TextBox
    ''' <summary>
    ''' Supplies the discount figure that SaveSummary sends for the first or second slot, and the
    ''' value in SaveDocument's second VALUE_05 statement.
    ''' </summary>
    Friend discountTotal As TextBox

    ''' <summary>
    ''' Writes the trip row, records the resulting id in _amountOne, then adds a detail line when
    ''' AmountTextBox holds a positive amount.
    ''' </summary>
    Public Sub SaveEntry(ByVal entryMode As String, ByVal code As String, ByVal tripId As Integer, ByVal unitName As String, ByVal customerId As Integer)
        Dim stt As Integer = 0
        ' tripId is an Integer, so it is joined in as digits; code is text, so EscapeSql doubles
        ' its single quotes before it is placed in the query.
        _sqlText = "SQL_PART_01" & tripId & "SQL_PART_02" & EscapeSql(code) & "SQL_PART_03" & AppSettings.Status
        ' CInt needs a result that converts to Integer; if it does not, an exception is raised
        ' here, before PROCEDURE_01 runs.
        stt = CInt(builder.GetData(_sqlText))
        ' The new row takes the next number after the value read, e.g. a read of 4 gives stt = 5.
        stt = stt + 1
        builder.SetCommand("PROCEDURE_01", CommandKind.StoredProcedure)
        ' Both dates go in as strings built with AppSettings.DateTimeFormat, not as Date values.
        builder.addParameter("Ngay_phat_sinh", SqlDataType.DateTime, Format(DateFromPicker.Value, AppSettings.DateTimeFormat), ParamDirection.Input, True)
        builder.addParameter("Ngay_thu_Gom", SqlDataType.DateTime, Format(DateToPicker.Value, AppSettings.DateTimeFormat), ParamDirection.Input, True)
        builder.addParameter("id_trip", SqlDataType.int, tripId, ParamDirection.Input, True)
        builder.addParameter("stt", SqlDataType.int, stt, ParamDirection.Input, True)
        builder.addParameter("Id_kh", SqlDataType.int, customerId, ParamDirection.Input, True)
        ' The mode decides which box feeds the two real-valued distance parameters: subtotal under
        ' CONFIG_VALUE_01, DetailsTextBox19 otherwise. The two integer ones take CountLabel and
        ' CodeLabel in both branches.
        If AppSettings.ConfigMode = "CONFIG_VALUE_01" Then
            ' Unlike in SaveDetailLine, these values pass the control text unchanged instead of
            ' going through Val.
            builder.addParameter("SO_KM_THUC_TE2", SqlDataType.float, subtotal.Text, ParamDirection.Input, True)
            builder.addParameter("SO_KM_THUC_TE", SqlDataType.int, CountLabel.Text, ParamDirection.Input, True)
            builder.addParameter("KM_THUC_TE", SqlDataType.float, subtotal.Text, ParamDirection.Input, True)
            builder.addParameter("SO_KM", SqlDataType.int, CodeLabel.Text, ParamDirection.Input, True)
        Else
            builder.addParameter("SO_KM_THUC_TE2", SqlDataType.float, DetailsTextBox19.Text, ParamDirection.Input, True)
            builder.addParameter("SO_KM_THUC_TE", SqlDataType.int, CountLabel.Text, ParamDirection.Input, True)
            builder.addParameter("KM_THUC_TE", SqlDataType.float, DetailsTextBox19.Text, ParamDirection.Input, True)
            builder.addParameter("SO_KM", SqlDataType.int, CodeLabel.Text, ParamDirection.Input, True)
        End If

        ' Takes DetailsTextBox19 whatever the mode, so under the non-CONFIG_VALUE_01 branch the
        ' same value is sent three times.
        builder.addParameter("Pl_du_kien", SqlDataType.float, DetailsTextBox19.Text, ParamDirection.Input, True)
        builder.addParameter("PARAM_01", SqlDataType.varchar, Trim(CodeTextBox.Text), ParamDirection.Input, True)
        builder.addParameter("TG_BOC_HANG", SqlDataType.varchar, "", ParamDirection.Input, True)
        builder.addParameter("TG_TRA_HANG", SqlDataType.varchar, unitName, ParamDirection.Input, True)
        builder.addParameter("TG_DOI_DIEM", SqlDataType.int, 0, ParamDirection.Input, True)
        builder.addParameter("TG_CHO_HANG", SqlDataType.int, 0, ParamDirection.Input, True)
        builder.addParameter("PARAM_02", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The change timestamp string is AppSettings.DateTimeFormat with a further pattern
        ' appended. It is paired with the machine name before it and the user name after it.
        builder.addParameter("NGAY_CH_CHANGE", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateTimeFormat & "FORMAT_01"), ParamDirection.Input, True)
        builder.addParameter("NGUOI_CH_CHANGE", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        ' The remark joins the literal prefix, the trimmed NameTextBox text and the from-date
        ' formatted with DateTimeFormat.
        builder.addParameter("remark", SqlDataType.varchar, "Thu gom hang" & Trim(NameTextBox.Text) & " ngay " & Format(DateFromPicker.Value, AppSettings.DateTimeFormat), ParamDirection.Input, True)
        builder.addParameter("phuongtien", SqlDataType.varchar, "", ParamDirection.Input, True)
        builder.addParameter("STATUS", SqlDataType.int, AppSettings.Status, ParamDirection.Input, True)
        builder.addParameter("KS_CHECK", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Runs the command prepared from SetCommand onward; the id query below must follow it so
        ' the row just written is visible to MAX.
        builder.ExecuteNonQuery()

        ' Picks the highest id in tbltripdetail for the current status and this tripId as
        ' ID_Child, with further conditions that include the user name.
        _sqlText = "SELECT MAX(id) FROM tbltripdetail WHERE status= " & AppSettings.Status & " AND ID_Child = " & tripId & "SQL_PART_04" & AppSettings.UserName & "SQL_PART_05"
        ' _amountOne is kept for SaveDocument's closing statement.
        _amountOne = CInt(builder.GetData(_sqlText))
        ' Val reads the leading number and gives 0 for empty or non-numeric text, e.g. "12abc"
        ' gives 12 and "" gives 0, so no detail line is written for a blank box.
        If Val(AmountTextBox.Text) > 0 Then
            SaveDetailLine(customerId, unitName, code)
        End If
    End Sub

    ''' <summary>
    ''' Writes a detail row through PROCEDURE_02 for _ageFrom, stores a follow-up scalar in
    ''' _amountTwo and reports the stock figure to the user. SaveEntry and SaveDocument both call
    ''' it.
    ''' </summary>
    Public Sub SaveDetailLine(ByVal customerId As Integer, ByVal unitName As String, ByVal code As String)
        ' Read once and reused for PARAM_06, PARAM_11 and the closing message, so all three show
        ' the figure from before PROCEDURE_02 runs.
        Dim stock As Integer = GetStockQuantity(_ageFrom)
        builder.SetCommand("PROCEDURE_02", CommandKind.StoredProcedure)
        ' Both date parameters take DateToPicker; DateFromPicker appears here only in the PARAM_28
        ' text.
        builder.addParameter("PARAM_03", SqlDataType.DateTime, Format(DateToPicker.Value, AppSettings.DateTimeFormat), ParamDirection.Input, True)
        builder.addParameter("PARAM_04", SqlDataType.DateTime, Format(DateToPicker.Value, AppSettings.DateTimeFormat), ParamDirection.Input, True)
        builder.addParameter("PARAM_05", SqlDataType.int, _ageFrom, ParamDirection.Input, True)
        builder.addParameter("PARAM_06", SqlDataType.int, stock, ParamDirection.Input, True)
        builder.addParameter("PARAM_07", SqlDataType.int, customerId, ParamDirection.Input, True)
        ' The same Val(AmountTextBox.Text) number goes to PARAM_08 and KM_THUC_TE.
        builder.addParameter("PARAM_08", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        builder.addParameter("PARAM_09", SqlDataType.int, Val(CountLabel.Text), ParamDirection.Input, True)
        builder.addParameter("KM_THUC_TE", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        builder.addParameter("SO_KM", SqlDataType.int, Val(openingBox.Text), ParamDirection.Input, True)
        ' Embeds the numeric values of two boxes in a text; Val stops at the first character that
        ' is not part of a number, so "1,500" contributes 1.
        builder.addParameter("PARAM_10", SqlDataType.varchar, "TEXT_01" & Val(DetailsTextBox19.Text) & "TEXT_02" & Val(statusBox.Text) & "TEXT_03", ParamDirection.Input, True)
        builder.addParameter("TG_BOC_HANG", SqlDataType.varchar, "", ParamDirection.Input, True)
        builder.addParameter("PARAM_11", SqlDataType.varchar, stock, ParamDirection.Input, True)
        builder.addParameter("PARAM_12", SqlDataType.int, 0, ParamDirection.Input, True)
        builder.addParameter("PARAM_13", SqlDataType.int, 0, ParamDirection.Input, True)
        builder.addParameter("PARAM_14", SqlDataType.varchar, "", ParamDirection.Input, True)
        builder.addParameter("PARAM_15", SqlDataType.float, Val(statusBox.Text), ParamDirection.Input, True)
        builder.addParameter("PARAM_16", SqlDataType.float, "VALUE_01", ParamDirection.Input, True)
        builder.addParameter("PARAM_17", SqlDataType.float, "VALUE_01", ParamDirection.Input, True)
        builder.addParameter("PARAM_18", SqlDataType.varchar, "", ParamDirection.Input, True)
        builder.addParameter("PARAM_19", SqlDataType.int, "VALUE_02", ParamDirection.Input, True)
        builder.addParameter("PARAM_20", SqlDataType.int, "VALUE_01", ParamDirection.Input, True)
        builder.addParameter("PARAM_21", SqlDataType.varchar, "", ParamDirection.Input, True)
        builder.addParameter("PARAM_22", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' DBNull.Value sends a database null for this date instead of a formatted string.
        builder.addParameter("PARAM_23", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        builder.addParameter("PARAM_24", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        builder.addParameter("PARAM_25", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateTimeFormat & "FORMAT_02"), ParamDirection.Input, True)
        builder.addParameter("PARAM_26", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        builder.addParameter("PARAM_27", SqlDataType.varchar, "", ParamDirection.Input, True)
        builder.addParameter("PARAM_28", SqlDataType.varchar, "TEXT_04" & Trim(NameTextBox.Text) & " ngay " & Format(DateFromPicker.Value, AppSettings.DateTimeFormat), ParamDirection.Input, True)
        builder.addParameter("PARAM_29", SqlDataType.int, AppSettings.Status, ParamDirection.Input, True)
        builder.addParameter("PARAM_30", SqlDataType.varchar, "VALUE_03", ParamDirection.Input, True)
        builder.addParameter("PARAM_31", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("PARAM_32", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Runs PROCEDURE_02 with the parameters added since SetCommand.
        builder.ExecuteNonQuery()

        ' The follow-up query is filtered by the current status, _ageFrom and the user name, and
        ' is built after the procedure so it sees the rows it wrote.
        _sqlText = "SQL_PART_06" & AppSettings.Status & "SQL_PART_07" & _ageFrom & "SQL_PART_08" & AppSettings.UserName & "SQL_PART_09"
        ' _amountTwo feeds SaveDocument's closing statement. If this method does not run during a
        ' save, the field keeps its earlier value.
        _amountTwo = CInt(builder.GetData(_sqlText))
        ' The message shows the stock read at the start of the method.
        MsgBox("MESSAGE_01" & stock, MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Saves the whole document in a fixed order: summary, header statement, optional detail line,
    ''' category statements, items, then the closing statement. An exception at any step stops the
    ''' steps after it.
    ''' </summary>
    Public Sub SaveDocument()
        Dim mode As Integer = 0
        ' SaveSummary's procedure runs before any of the text statements below.
        SaveSummary()
        ' CONFIG_VALUE_02 and the other modes write the same controls in different statement
        ' shapes; numeric boxes go through Val and text boxes through EscapeSql.
        If AppSettings.ConfigMode = "CONFIG_VALUE_02" Then
            ' Val turns box text into a number before concatenation, e.g. a subtotal of "42.5kg"
            ' is written as 42.5 and an empty box as 0.
            _sqlText = "SQL_PART_10" & Val(CountLabel.Text) & "SQL_PART_11" & Val(CodeLabel.Text) &
                "SQL_PART_12" & Format(DateFromPicker.Value, AppSettings.DateFormat) &
                "SQL_PART_13" & Format(DateToPicker.Value, AppSettings.DateFormat) &
                "SQL_PART_14" & Val(subtotal.Text) & "SQL_PART_15" & Val(subtotal.Text) &
                "SQL_PART_16" & Val(DetailsTextBox19.Text) &
                "SQL_PART_17" & EscapeSql(Trim(CodeTextBox.Text)) &
                "SQL_PART_18" & EscapeSql(Trim(NameTextBox.Text)) &
                "SQL_PART_19" & Format(DateFromPicker.Value, AppSettings.DateFormat) &
                "SQL_PART_20" & Val(IdLabel.Text) &
                "SQL_PART_21" & EscapeSql(HeaderNotesBox.Text) & "SQL_PART_22"
            ' This overload runs the text in _sqlText directly, not a command prepared with
            ' SetCommand.
            builder.ExecuteNonQuery(_sqlText)
        Else
            _sqlText = "SQL_PART_23" & Format(DateFromPicker.Value, AppSettings.DateFormat) &
                "SQL_PART_24" & Format(DateToPicker.Value, AppSettings.DateFormat) &
                "SQL_PART_25" & Val(DetailsTextBox19.Text) & "SQL_PART_26" & Val(CountLabel.Text) &
                "SQL_PART_27" & Val(CodeLabel.Text) & "SQL_PART_28" & Val(DetailsTextBox19.Text) &
                "SQL_PART_29" & Val(CountLabel.Text) & "SQL_PART_30" & Val(DetailsTextBox19.Text) &
                "SQL_PART_31" & EscapeSql(Trim(CodeTextBox.Text)) &
                "SQL_PART_32" & EscapeSql(Trim(NameTextBox.Text)) &
                "SQL_PART_19" & Format(DateFromPicker.Value, AppSettings.DateFormat) &
                "SQL_PART_33" & Val(IdLabel.Text) &
                "SQL_PART_21" & EscapeSql(HeaderNotesBox.Text) & "SQL_PART_34"
            builder.ExecuteNonQuery(_sqlText)
        End If
        ' Uses the same positive-amount gate as SaveEntry, so a blank or zero amount skips the
        ' detail step.
        If Val(AmountTextBox.Text) > 0 Then
            Select Case mode
                Case 0
                    ' The record id comes from IdLabel: Val then CInt turns "17" into 17 and an
                    ' empty label into 0.
                    SaveDetailLine(CInt(Val(IdLabel.Text)), "", _codeFilter)
                Case 1
                    _sqlText = "SQL_PART_35" & Format(DateFromPicker.Value, AppSettings.DateFormat) &
                        "SQL_PART_36" & Format(DateToPicker.Value, AppSettings.DateFormat) &
                        "SQL_PART_37" & _ageFrom &
                        "SQL_PART_38" & EscapeSql(AmountTextBox.Text) &
                        "SQL_PART_39" & Val(CountLabel.Text) &
                        "SQL_PART_40" & EscapeSql(AmountTextBox.Text) &
                        "SQL_PART_41" & Val(openingBox.Text) &
                        "SQL_PART_42" & EscapeSql(DetailsTextBox19.Text) &
                        "SQL_PART_43" & EscapeSql(statusBox.Text) &
                        "SQL_PART_44" & Val(statusBox.Text) &
                        "SQL_PART_45" & EscapeSql(Trim(NameTextBox.Text)) &
                        "SQL_PART_46" & Format(DateFromPicker.Value, AppSettings.DateFormat) &
                        "SQL_PART_47" & Val(IdLabel.Text) &
                        "SQL_PART_48" & _ageFrom &
                        "SQL_PART_49" & AppSettings.QuerySuffix
                    builder.ExecuteNonQuery(_sqlText)
            End Select
        End If
        If Val(AmountTextBox.Text) = 0 AndAlso mode <> 0 AndAlso mode = 1 Then
            _sqlText = "SQL_PART_50" & Val(IdLabel.Text) & "SQL_PART_48" & _ageFrom & "SQL_PART_51" & AppSettings.QuerySuffix
            builder.ExecuteNonQuery(_sqlText)
        End If
        ' The category is read from COLUMN_01 of the row at CategoryComboBox.SelectedIndex, so the
        ' combo's item order must match ResultDataSet's first table. With no selection the index
        ' is -1 and Rows(-1) throws.
        If AppSettings.ConfigMode = "CONFIG_VALUE_02" Then
            Dim category As Object = ResultDataSet.Tables(0).Rows(CategoryComboBox.SelectedIndex)("COLUMN_01")
            ' VALUE_04 writes one statement using Code1 and _affectedRows, and VALUE_05 writes two
            ' using Code2 with _affectedRowsFirst and Code3 with _affectedRowsSecond. Any other
            ' category writes none.
            If category = "VALUE_04" Then
                _sqlText = "SQL_PART_52" & Format(DateToPicker.Value, AppSettings.DateFormat) &
                    "SQL_PART_53" & Format(DateToPicker.Value, AppSettings.DateFormat) &
                    "SQL_PART_54" & AppSettings.Code1 &
                    "SQL_PART_55" & Val(DetailsTextBox17.Text) &
                    "SQL_PART_56" & Val(CountLabel.Text) &
                    "SQL_PART_15" & Val(DetailsTextBox17.Text) &
                    "SQL_PART_57" & EscapeSql(Trim(NameTextBox.Text)) &
                    "SQL_PART_58" & Format(DateFromPicker.Value, AppSettings.DateFormat) &
                    "SQL_PART_59" & _affectedRows
                builder.ExecuteNonQuery(_sqlText)
            ElseIf category = "VALUE_05" Then
                ' Built like the VALUE_04 statement, with Code2 and _affectedRowsFirst, and
                ' DetailsTextBox17 as the amount.
                _sqlText = "SQL_PART_60" & Format(DateToPicker.Value, AppSettings.DateFormat) &
                    "SQL_PART_53" & Format(DateToPicker.Value, AppSettings.DateFormat) &
                    "SQL_PART_54" & AppSettings.Code2 &
                    "SQL_PART_61" & Val(DetailsTextBox17.Text) &
                    "SQL_PART_26" & Val(CountLabel.Text) &
                    "SQL_PART_62" & Val(DetailsTextBox17.Text) &
                    "SQL_PART_63" & EscapeSql(Trim(NameTextBox.Text)) &
                    "SQL_PART_64" & Format(DateFromPicker.Value, AppSettings.DateFormat) &
                    "SQL_PART_59" & _affectedRowsFirst
                builder.ExecuteNonQuery(_sqlText)
                ' This second statement takes its amount from discountTotal instead of
                ' DetailsTextBox17 and is keyed by _affectedRowsSecond.
                _sqlText = "SQL_PART_23" & Format(DateToPicker.Value, AppSettings.DateFormat) &
                    "SQL_PART_24" & Format(DateToPicker.Value, AppSettings.DateFormat) &
                    "SQL_PART_54" & AppSettings.Code3 &
                    "SQL_PART_65" & Val(discountTotal.Text) &
                    "SQL_PART_66" & Val(CountLabel.Text) &
                    "SQL_PART_67" & Val(discountTotal.Text) &
                    "SQL_PART_68" & EscapeSql(Trim(NameTextBox.Text)) &
                    "SQL_PART_69" & Format(DateFromPicker.Value, AppSettings.DateFormat) &
                    "SQL_PART_70" & _affectedRowsSecond
                builder.ExecuteNonQuery(_sqlText)
            End If
        End If
        ' Runs after every statement above and before the closing statement that reads
        ' _amountThree to _amountFive.
        SaveItems()
        ' Joins the five stored values with the IdLabel record id. _amountOne comes from SaveEntry
        ' and _amountTwo from SaveDetailLine, so they hold whatever those calls last stored.
        _sqlText = "SQL_PART_71" & _amountOne & "SQL_PART_72" & _amountTwo & "SQL_PART_73" & _amountThree &
            "SQL_PART_74" & _amountFour & "SQL_PART_75" & _amountFive & "SQL_PART_76" & Val(IdLabel.Text)
        builder.ExecuteNonQuery(_sqlText)
    End Sub

    ''' <summary>
    ''' Splits the rate, amount, depth and discount boxes into a first or second slot chosen by
    ''' category, fills the other slot with zeros, then sends everything through PROCEDURE_03 keyed
    ''' by IdLabel.
    ''' </summary>
    Public Sub SaveSummary()
        ' Reads COLUMN_02 from the selected row, a different column from the COLUMN_01 that
        ' SaveDocument checks, under the same rule that CategoryComboBox.SelectedIndex must point
        ' at a valid row.
        Dim category As Object = ResultDataSet.Tables(0).Rows(CategoryComboBox.SelectedIndex)("COLUMN_02")
        ' All eight values start at 0, so a category matching no branch sends zeros for both
        ' slots, the same as VALUE_10 and VALUE_11.
        Dim firstRate As Double = 0
        Dim firstAmount As Double = 0
        Dim secondRate As Double = 0
        Dim secondAmount As Double = 0
        Dim firstDepth As Double = 0
        Dim firstDiscount As Double = 0
        Dim secondDepth As Double = 0
        Dim secondDiscount As Double = 0
        ' VALUE_06 and VALUE_08 fill the second slot, VALUE_07 and VALUE_09 the first. Within each
        ' pair the branches differ only in the pattern applied to the rate, and depth uses
        ' FORMAT_04 in all four.
        If category = "VALUE_06" Then
            firstRate = 0
            firstAmount = 0
            ' The rate passes through Format and back through CDbl, so the value sent carries
            ' whatever precision the pattern imposes, not the raw Val result.
            secondRate = CDbl(Format(Val(DetailsTextBox18.Text), "FORMAT_03"))
            secondAmount = Val(DetailsTextBox17.Text)
            firstDepth = 0
            firstDiscount = 0
            secondDepth = CDbl(Format(Val(DepthTextBox.Text), "FORMAT_04"))
            secondDiscount = Val(discountTotal.Text)
        ElseIf category = "VALUE_07" Then
            firstRate = CDbl(Format(Val(DetailsTextBox18.Text), "FORMAT_05"))
            firstAmount = Val(DetailsTextBox17.Text)
            secondRate = 0
            secondAmount = 0
            firstDepth = CDbl(Format(Val(DepthTextBox.Text), "FORMAT_04"))
            firstDiscount = Val(discountTotal.Text)
            secondDepth = 0
            secondDiscount = 0
        ElseIf category = "VALUE_08" Then
            firstRate = 0
            firstAmount = 0
            secondRate = CDbl(Format(Val(DetailsTextBox18.Text), "FORMAT_06"))
            secondAmount = Val(DetailsTextBox17.Text)
            firstDepth = 0
            firstDiscount = 0
            secondDepth = CDbl(Format(Val(DepthTextBox.Text), "FORMAT_04"))
            secondDiscount = Val(discountTotal.Text)
        ElseIf category = "VALUE_09" Then
            firstRate = CDbl(Format(Val(DetailsTextBox18.Text), "FORMAT_07"))
            firstAmount = Val(DetailsTextBox17.Text)
            secondRate = 0
            secondAmount = 0
            firstDepth = CDbl(Format(Val(DepthTextBox.Text), "FORMAT_04"))
            firstDiscount = Val(discountTotal.Text)
            secondDepth = 0
            secondDiscount = 0
        ElseIf category = "VALUE_10" OrElse category = "VALUE_11" Then
            firstRate = 0
            firstAmount = 0
            secondRate = 0
            secondAmount = 0
            firstDepth = 0
            firstDiscount = 0
            secondDepth = 0
            secondDiscount = 0
        End If
        ' Parameters are added after the slot values are settled: the second slot goes to PARAM_43
        ' to PARAM_46 and the first to PARAM_47 to PARAM_50.
        builder.SetCommand("PROCEDURE_03", CommandKind.StoredProcedure)
        builder.addParameter("PARAM_33", SqlDataType.varchar, "", ParamDirection.Input, True)
        builder.addParameter("PARAM_34", SqlDataType.DateTime, Format(DateToPicker.Value, AppSettings.DateTimeFormat), ParamDirection.Input, True)
        builder.addParameter("PARAM_35", SqlDataType.int, Val(CodeLabel.Text), ParamDirection.Input, True)
        builder.addParameter("PARAM_36", SqlDataType.int, Val(CountLabel.Text), ParamDirection.Input, True)
        builder.addParameter("PARAM_37", SqlDataType.varchar, Trim(NameTextBox.Text), ParamDirection.Input, True)
        builder.addParameter("PARAM_38", SqlDataType.DateTime, Format(DateFromPicker.Value, AppSettings.DateTimeFormat), ParamDirection.Input, True)
        builder.addParameter("PARAM_39", SqlDataType.float, Val(HeaderEndBox.Text), ParamDirection.Input, True)
        builder.addParameter("PARAM_40", SqlDataType.DateTime, Format(StartDatePicker.Value, AppSettings.DateTimeFormat), ParamDirection.Input, True)
        ' SelectedValue is passed as the combo returns it, not through Val like the other
        ' integers.
        builder.addParameter("PARAM_41", SqlDataType.int, CategoryComboBox.SelectedValue, ParamDirection.Input, True)
        builder.addParameter("PARAM_42", SqlDataType.float, Val(subtotal.Text), ParamDirection.Input, True)
        builder.addParameter("PARAM_43", SqlDataType.float, secondRate, ParamDirection.Input, True)
        builder.addParameter("PARAM_44", SqlDataType.float, secondAmount, ParamDirection.Input, True)
        builder.addParameter("PARAM_45", SqlDataType.float, secondDepth, ParamDirection.Input, True)
        builder.addParameter("PARAM_46", SqlDataType.float, secondDiscount, ParamDirection.Input, True)
        builder.addParameter("PARAM_47", SqlDataType.float, firstRate, ParamDirection.Input, True)
        builder.addParameter("PARAM_48", SqlDataType.float, firstAmount, ParamDirection.Input, True)
        builder.addParameter("PARAM_49", SqlDataType.float, firstDepth, ParamDirection.Input, True)
        builder.addParameter("PARAM_50", SqlDataType.float, firstDiscount, ParamDirection.Input, True)
        builder.addParameter("PARAM_51", SqlDataType.float, Val(BankTextBox.Text), ParamDirection.Input, True)
        builder.addParameter("PARAM_52", SqlDataType.float, Val(DetailsTextBox19.Text), ParamDirection.Input, True)
        builder.addParameter("PARAM_53", SqlDataType.int, Val(AmountLabel.Text), ParamDirection.Input, True)
        builder.addParameter("PARAM_54", SqlDataType.int, Val(openingBox.Text), ParamDirection.Input, True)
        builder.addParameter("Chenh_lenh", SqlDataType.float, Val(statusBox.Text), ParamDirection.Input, True)
        builder.addParameter("Phi_Hang", SqlDataType.float, Val(CountryTextBox.Text), ParamDirection.Input, True)
        builder.addParameter("PHI_BOC_XEP", SqlDataType.float, Val(DetailsTextBox7.Text), ParamDirection.Input, True)
        builder.addParameter("PHI_TOT_DANG_KY", SqlDataType.float, Val(DetailsTextBox9.Text), ParamDirection.Input, True)
        builder.addParameter("thu_ho_phi_chiet_khau", SqlDataType.float, Val(sourceBox.Text), ParamDirection.Input, True)
        builder.addParameter("lai_au_tra_cho_DV", SqlDataType.float, Val(reference2Box.Text), ParamDirection.Input, True)
        builder.addParameter("Lai_cho_DV", SqlDataType.float, Val(CityTextBox.Text), ParamDirection.Input, True)
        builder.addParameter("Lai_cho_DV_ton_kho", SqlDataType.float, Val(ContactTextBox.Text), ParamDirection.Input, True)
        builder.addParameter("Phu_cap_pvtt", SqlDataType.float, Val(DetailsTextBox3.Text), ParamDirection.Input, True)
        ' Dt_cong_them and Quy_doi_phu_cap_pvtt both receive the same AmountTextBox value.
        builder.addParameter("Dt_cong_them", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        builder.addParameter("Quy_doi_phu_cap_pvtt", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        ' The quantity is DetailsTextBox19 minus the So_que cell of the grid's focused row, e.g.
        ' 120 and 20 give 100.
        builder.addParameter("so_luong", SqlDataType.float, Val(DetailsTextBox19.Text) - Val(DetailGrid.GetFocusedRowCellValue("So_que")), ParamDirection.Input, True)
        builder.addParameter("ton_kho", SqlDataType.float, Val(BalanceTextBox.Text), ParamDirection.Input, True)
        builder.addParameter("NOI_DUNG", SqlDataType.varchar, "", ParamDirection.Input, True)
        builder.addParameter("NOI_DUNG_1", SqlDataType.varchar, Trim(CodeTextBox2.Text), ParamDirection.Input, True)
        builder.addParameter("NOI_DUNG_2", SqlDataType.varchar, Trim(ReferenceTextBox.Text), ParamDirection.Input, True)
        builder.addParameter("NOI_DUNG_3", SqlDataType.varchar, Trim(CodeTextBox.Text), ParamDirection.Input, True)
        ' From here to Thu_Ho_Boc_Xep, every parameter is sent as 0 or an empty string, apart from
        ' values taken from the form.
        builder.addParameter("tong_so_km", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("tong_so_km_0_ngay", SqlDataType.varchar, "", ParamDirection.Input, True)
        builder.addParameter("tong_tai", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("If_Empty", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("If_Miss_Phu_Tung", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("If_Miss_Lai", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("If_Lai_Bao_Hiem", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("If_Sua_Xe", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("If_Nhien_Lieu", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("if_ung_phu_tung_xe", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("If_ung_lai", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("if_tam_ung", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("If_ung_khac", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("If_Lai_Cho_Dai_Ly", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("nop_tien_ve", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("nop_tien_thuc_te", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("thuc_chi_ho_Cuoc", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("thu_ho_bs", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("thu_ho_bs2", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("thu_ho_bs3", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("thu_ho_bs4", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("quan_ly_tuyen", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("Tong_Tien_Cuoc", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("Thu_Ho_Boc_Xep", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("PARAM_55", SqlDataType.varchar, "", ParamDirection.Input, True)
        builder.addParameter("PARAM_56", SqlDataType.int, AppSettings.Status, ParamDirection.Input, True)
        builder.addParameter("PARAM_57", SqlDataType.float, Val(subtotal.Text), ParamDirection.Input, True)
        builder.addParameter("PARAM_58", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("PARAM_59", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("PARAM_60", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("PARAM_61", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("PARAM_62", SqlDataType.float, 0, ParamDirection.Input, True)
        builder.addParameter("PARAM_63", SqlDataType.float, 0, ParamDirection.Input, True)
        ' The IdLabel value identifies the record here, as it does in SaveDocument's statements.
        builder.addParameter("PARAM_64", SqlDataType.int, Val(IdLabel.Text), ParamDirection.Input, True)
        builder.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value stays inside a single-quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil; an input with no quotes comes back unchanged.
    ''' </summary>
    Private Shared Function EscapeSql(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
End Class

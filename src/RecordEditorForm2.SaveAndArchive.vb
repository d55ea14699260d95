Partial Public Class RecordEditorForm2
    Inherits System.Windows.Forms.Form

    Friend CountLabel As System.Windows.Forms.Label
    Friend RateTextBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Sends the form's current values to the database through one stored-procedure command.
    ''' PrepareCommand comes first, then each AddParameter call adds one input parameter, and
    ''' ExecuteCommand runs once after the last one. firstId, secondId and thirdId are each sent
    ''' once as int. fourthId is sent twice, at 13 as int and again at 21. Most other values are
    ''' read from controls at call time. If a control's text has changed since the form was filled,
    ''' the new text is what gets saved.
    ''' </summary>
    Public Sub SaveRecord(ByVal firstId As Integer, ByVal secondId As Integer, ByVal thirdId As Integer, ByVal fourthId As Integer)
        ' Starts the stored-procedure command that the parameters below attach to, before
        ' ExecuteCommand runs it.
        _dataGateway.PrepareCommand([Module].uq(Of String)(2400603713UI), CommandKind.StoredProcedure)
        ' This parameter and the next one both take the same picker text, so the two DateTime
        ' inputs always carry one and the same date.
        _dataGateway.AddParameter([Module].ur(Of String)(1105906295UI), SqlDataType.DateTime, GetControlText(_datePicker), ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].uq(Of String)(2616952487UI), SqlDataType.DateTime, GetControlText(_datePicker), ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].ur(Of String)(2081395540UI), SqlDataType.int, firstId, ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].ur(Of String)(1046112895UI), SqlDataType.int, fourthId, ParamDirection.Input, True)
        ' A literal zero goes to this int input on every call. The same holds for the zeros at 22,
        ' 23 and 27 and at 28, which is declared varchar.
        _dataGateway.AddParameter([Module].uq(Of String)(3362819260UI), SqlDataType.int, 0, ParamDirection.Input, True)
        ' NotesBox text goes through ToNumber and is sent as a float. The same converted value is
        ' sent again at 17, so both parameters always match.
        _dataGateway.AddParameter([Module].uq(Of String)(1216319934UI), SqlDataType.float, ToNumber(GetControlText(NotesBox)), ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].ur(Of String)(2574691090UI), SqlDataType.int, secondId, ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].ur(Of String)(4118217635UI), SqlDataType.float, ToNumber(GetControlText(NotesBox)), ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].ut(Of String)(2058189521UI), SqlDataType.int, thirdId, ParamDirection.Input, True)
        ' The email text is trimmed before it is sent, so leading or trailing spaces typed in the
        ' box are not stored.
        _dataGateway.AddParameter([Module].ut(Of String)(191780418UI), SqlDataType.varchar, TrimText(GetControlText(EmailBox)), ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].ur(Of String)(2910303429UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].up(Of String)(1211789699UI), SqlDataType.varchar, fourthId, ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].up(Of String)(3435122463UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].us(Of String)(2568023796UI), SqlDataType.int, 0, ParamDirection.Input, True)
        ' SortCombo text is sent as it is, with no trimming or conversion.
        _dataGateway.AddParameter([Module].uq(Of String)(208224407UI), SqlDataType.varchar, GetControlText(SortCombo), ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].ur(Of String)(1810874168UI), SqlDataType.float, ToNumber(GetControlText(RateTextBox)), ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].uq(Of String)(1014510180UI), SqlDataType.float, ToNumber(GetControlText(NameBox)), ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].ut(Of String)(3724243859UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].ut(Of String)(4099009919UI), SqlDataType.varchar, 0, ParamDirection.Input, True)
        ' QuantityTextBox text and, on the next line, CountLabel text both go through ToNumber and
        ' are sent as int parameters.
        _dataGateway.AddParameter([Module].us(Of String)(3180675481UI), SqlDataType.int, ToNumber(GetControlText(QuantityTextBox)), ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].ut(Of String)(1310528060UI), SqlDataType.int, ToNumber(GetControlText(CountLabel)), ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].uq(Of String)(3552236855UI), SqlDataType.varchar, GetControlText(AddressBox), ParamDirection.Input, True)
        ' Chooses between two pairs of parameters, based on whether AppSettings.ProcessMode
        ' compares equal (CompareText returns 0) to the [Module] value. On a match, the parameter
        ' added at 33 and 36 takes one value and a date parameter gets the picker date. Otherwise
        ' it takes a different value, and the date parameter added at 37 is NULL.
        If CompareText(AppSettings.ProcessMode, [Module].ur(Of String)(3843435222UI), False) = 0 Then
            _dataGateway.AddParameter([Module].ur(Of String)(3003840024UI), SqlDataType.varchar, [Module].up(Of String)(3393519186UI), ParamDirection.Input, True)
            _dataGateway.AddParameter([Module].ut(Of String)(4106431116UI), SqlDataType.DateTime, GetControlText(_datePicker), ParamDirection.Input, True)
        Else
            _dataGateway.AddParameter([Module].ur(Of String)(3003840024UI), SqlDataType.varchar, [Module].ur(Of String)(1715471955UI), ParamDirection.Input, True)
            ' DBNull.Value sends SQL NULL for this DateTime input, so no date is recorded on this
            ' branch.
            _dataGateway.AddParameter([Module].uq(Of String)(2270473658UI), SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)
        End If
        ' The next lines record where and when the save happened and who did it: the machine name,
        ' the current time and the user name. The user id follows at 44.
        _dataGateway.AddParameter([Module].ur(Of String)(1780977468UI), SqlDataType.varchar, GetMachineName(My.Computer), ParamDirection.Input, True)
        ' Date.Now is read at the moment the parameter is added and is formatted to text with the
        ' [Module] format string. The DateTime parameter therefore receives a string.
        _dataGateway.AddParameter([Module].up(Of String)(888605245UI), SqlDataType.DateTime, Date.Now.ToString([Module].ut(Of String)(134255170UI)), ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].uq(Of String)(3883045204UI), SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].up(Of String)(2402043829UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].up(Of String)(632919827UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].ut(Of String)(3063546678UI), SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        ' ActionCombo.Text is read directly here, not through GetControlText as the other controls
        ' are.
        _dataGateway.AddParameter([Module].ur(Of String)(1625758771UI), SqlDataType.varchar, ActionCombo.Text, ParamDirection.Input, True)
        ' Val reads the leading numeric part of the label text: "12.5 kg" gives 12.5, while "" or
        ' "abc" gives 0. A malformed amount is therefore saved as 0 rather than raising an error.
        _dataGateway.AddParameter([Module].up(Of String)(2843351596UI), SqlDataType.float, Val(AmountLabel.Text), ParamDirection.Input, True)
        _dataGateway.AddParameter([Module].ur(Of String)(1124701140UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Nothing reaches the database until this call, so every parameter above must be added
        ' first.
        _dataGateway.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Works in two phases. In the first, the ActionCombo2 text selects one of two SQL statements
    ''' built from the form's controls, and that statement is run. In the second, which happens only
    ''' when ListGridView has rows, the same combo text together with a cell of MainGrid's focused
    ''' row picks a row-level routine. An action text that matches none of the pairs runs nothing in
    ''' either phase.
    ''' </summary>
    Public Sub ExecuteAction()
        Dim action As String = GetControlText(ActionCombo2)
        ' Either of two [Module] values selects this branch, so two different combo texts lead to
        ' the same statement.
        If IsTextEqual(action, [Module].ut(Of String)(1395858660UI)) OrElse IsTextEqual(action, [Module].ur(Of String)(300745363UI)) Then
            ' ConcatStringArray joins the array's pieces in order. Those are the picker date
            ' formatted two ways, the NotesBox number twice, the trimmed CodeTextBox text and the
            ' UnitLabel number. Each ConcatObjects around it then appends one more piece, in this
            ' order: the CategoryCombo selected value, the trimmed email, the quantity, the
            ' SortCombo text, the rate, the NameBox number, the AmountLabel number and the
            ' StatusLabel number. ObjectToText turns the final object into the statement text.
            _sqlText = ObjectToText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatStringArray(New String() {[Module].us(Of String)(3064586054UI), FormatValue(GetPickerDate(_datePicker), [Module].ur(Of String)(3951897083UI)), [Module].ur(Of String)(4209865528UI), FormatValue(GetPickerDate(_datePicker), [Module].ut(Of String)(4278945421UI)), [Module].ur(Of String)(2054907705UI), NumberToText(ToNumber(GetControlText(NotesBox))), [Module].ut(Of String)(3664874283UI), NumberToText(ToNumber(GetControlText(NotesBox))), [Module].ur(Of String)(2681287333UI), TrimText(GetControlText(CodeTextBox)), [Module].us(Of String)(3022555093UI), NumberToText(ToNumber(GetControlText(UnitLabel))), [Module].ur(Of String)(3232925211UI)}), GetSelectedValue(CategoryCombo)), [Module].up(Of String)(4097748564UI)), [Module].up(Of String)(2705171925UI)), TrimText(GetControlText(EmailBox))), [Module].up(Of String)(51485922UI)), ToNumber(GetControlText(QuantityTextBox))), [Module].us(Of String)(1202412768UI)), GetControlText(SortCombo)), [Module].uq(Of String)(2944482515UI)), [Module].uq(Of String)(1128969755UI)), ToNumber(GetControlText(RateTextBox))), [Module].up(Of String)(1814515094UI)), ToNumber(GetControlText(NameBox))), [Module].uq(Of String)(84945270UI)), ToNumber(GetControlText(AmountLabel))), [Module].ur(Of String)(4116328933UI)), ToNumber(GetControlText(StatusLabel))), ""))
            ' The statement runs immediately, before any of the row-level routines in the second
            ' phase.
            _dataGateway.ExecuteNonQuery(_sqlText)
        ElseIf IsTextEqual(action, [Module].ur(Of String)(1172448334UI)) OrElse IsTextEqual(action, [Module].ut(Of String)(377117249UI)) Then
            ' Same shape as the statement above, but with different [Module] pieces. Here both
            ' picker dates use the same format string, so the date appears twice in one form.
            _sqlText = ObjectToText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatStringArray(New String() {[Module].up(Of String)(189665593UI), FormatValue(GetPickerDate(_datePicker), [Module].up(Of String)(3114851240UI)), [Module].us(Of String)(2493965330UI), FormatValue(GetPickerDate(_datePicker), [Module].up(Of String)(3114851240UI)), [Module].ur(Of String)(2054907705UI), NumberToText(ToNumber(GetControlText(NotesBox))), [Module].ut(Of String)(3664874283UI), NumberToText(ToNumber(GetControlText(NotesBox))), [Module].uq(Of String)(4286842929UI), TrimText(GetControlText(CodeTextBox)), [Module].us(Of String)(1797251723UI), NumberToText(ToNumber(GetControlText(UnitLabel))), [Module].ur(Of String)(742355049UI)}), GetSelectedValue(CategoryCombo)), [Module].ut(Of String)(855973161UI)), [Module].ur(Of String)(3553589200UI)), TrimText(GetControlText(EmailBox))), [Module].us(Of String)(1815064453UI)), ToNumber(GetControlText(QuantityTextBox))), [Module].up(Of String)(4228947471UI)), GetControlText(SortCombo)), [Module].ut(Of String)(3237922865UI)), [Module].uq(Of String)(1128969755UI)), ToNumber(GetControlText(RateTextBox))), [Module].ur(Of String)(2191331557UI)), ToNumber(GetControlText(NameBox))), [Module].ur(Of String)(3568537550UI)), ToNumber(GetControlText(AmountLabel))), [Module].ut(Of String)(3859652179UI)), ToNumber(GetControlText(StatusLabel))), ""))
            _dataGateway.ExecuteNonQuery(_sqlText)
        End If
        ' The second phase needs at least one row in ListGridView. With zero rows, no row-level
        ' routine runs even if the action matches.
        If GetRowCount(ListGridView) > 0 Then
            ' Reads the combo text again for the second dispatch. These action values are compared
            ' against a different set of [Module] values from those in the first phase.
            action = GetControlText(ActionCombo2)
            If IsTextEqual(action, [Module].uq(Of String)(525028387UI)) OrElse IsTextEqual(action, [Module].up(Of String)(493679623UI)) Then
                ' The value of one column in MainGrid's focused row decides which routine runs. A
                ' value that matches none of the three branches does nothing.
                Dim focusedValue As Object = GetFocusedCellValue(MainGrid, [Module].us(Of String)(3069044060UI))
                If IsEqualObject(focusedValue, [Module].ur(Of String)(2752620218UI), False) Then
                    ExecuteInsertRows()
                ElseIf IsEqualObject(focusedValue, [Module].ut(Of String)(2397693924UI), False) Then
                    ExecuteUpdateRows()
                ElseIf IsEqualObject(focusedValue, [Module].uq(Of String)(1501248303UI), False) Then
                    ' Runs one statement per ListGridView row, from index 0 up to count − 1. With
                    ' three rows, three statements run, and they differ only in the row's cell
                    ' value.
                    For rowIndex As Integer = 0 To GetRowCount(ListGridView) - 1
                        ' JoinFourStrings puts together a [Module] piece, the StatusLabel number,
                        ' another [Module] piece and the row's cell value. The cell value goes
                        ' through CopyObjectValue, ObjectToNumber and NumberToText, so it is
                        ' always inserted as a number.
                        _sqlText = JoinFourStrings([Module].ut(Of String)(1251132153UI), NumberToText(ToNumber(GetControlText(StatusLabel))), [Module].ut(Of String)(3859652179UI), NumberToText(ObjectToNumber(CopyObjectValue(GetCellValue(ListGridView, rowIndex, [Module].ur(Of String)(2644135273UI))))))
                        _dataGateway.ExecuteNonQuery(_sqlText)
                    Next
                End If
            ElseIf IsTextEqual(action, [Module].uq(Of String)(881636455UI)) OrElse IsTextEqual(action, [Module].us(Of String)(3006759500UI)) Then
                ' A different column of MainGrid's focused row chooses between deleting and
                ' approving.
                Dim focusedStatus As Object = GetFocusedCellValue(MainGrid, [Module].ur(Of String)(2346573338UI))
                If IsEqualObject(focusedStatus, [Module].up(Of String)(1333094611UI), False) Then
                    ExecuteDeleteRows()
                ElseIf ToBool(ToBool(CompareObjects(focusedStatus, [Module].up(Of String)(1514917795UI), False)) OrElse ToBool(CompareObjects(focusedStatus, [Module].uq(Of String)(550293455UI), False))) Then
                    ExecuteApproveRows()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs two statements, and only when the user answers Yes. Any other answer leaves the
    ''' database untouched. Both statements take their values from DetailGrid's focused row. The
    ''' first uses one column twice plus a second column. The second adds the StatusLabel number and
    ''' the ActionCombo text.
    ''' </summary>
    Public Sub DeleteEntry()
        If AskUser([Module].ur(Of String)(3662603950UI), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            ' GetFocusedRow is called again for each value, so every piece is read from whichever
            ' row is focused at that moment.
            _sqlText = ObjectToText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects([Module].ur(Of String)(1207642601UI), GetRowValue(GetFocusedRow(DetailGrid), [Module].ut(Of String)(4009929224UI))), [Module].ut(Of String)(1546144482UI)), GetRowValue(GetFocusedRow(DetailGrid), [Module].ut(Of String)(4009929224UI))), [Module].uq(Of String)(3630589255UI)), GetRowValue(GetFocusedRow(DetailGrid), [Module].up(Of String)(1810272962UI))))
            _dataGateway.ExecuteNonQuery(_sqlText)
            ' Runs only after the first statement has run. Its pieces come from two other columns
            ' of the focused row, then the StatusLabel number and the ActionCombo text.
            _sqlText = ObjectToText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects([Module].up(Of String)(808205214UI), GetRowValue(GetFocusedRow(DetailGrid), [Module].us(Of String)(3911610775UI))), [Module].ut(Of String)(2542420431UI)), GetRowValue(GetFocusedRow(DetailGrid), [Module].us(Of String)(4230045733UI))), [Module].us(Of String)(2290829390UI)), ToNumber(GetControlText(StatusLabel))), [Module].uq(Of String)(508823256UI)), GetControlText(ActionCombo)), [Module].us(Of String)(1117547850UI)))
            _dataGateway.ExecuteNonQuery(_sqlText)
        End If
    End Sub

    ''' <summary>
    ''' Same confirm-then-two-statements pattern as DeleteEntry, but with different [Module] pieces
    ''' and columns from DetailGrid's focused row. A No answer runs nothing.
    ''' </summary>
    Public Sub DeleteAll()
        If AskUser([Module].up(Of String)(3890753895UI), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            _sqlText = ObjectToText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects([Module].up(Of String)(2644653653UI), GetRowValue(GetFocusedRow(DetailGrid), [Module].uq(Of String)(3904435142UI))), [Module].uq(Of String)(2145109818UI)), GetRowValue(GetFocusedRow(DetailGrid), [Module].up(Of String)(1938115671UI))), [Module].ut(Of String)(3907903125UI)), GetRowValue(GetFocusedRow(DetailGrid), [Module].ur(Of String)(2591597233UI))))
            _dataGateway.ExecuteNonQuery(_sqlText)
            ' The second statement again closes with the StatusLabel number and the ActionCombo
            ' text, following the row values.
            _sqlText = ObjectToText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects([Module].up(Of String)(3323711546UI), GetRowValue(GetFocusedRow(DetailGrid), [Module].ur(Of String)(3173131811UI))), [Module].ur(Of String)(590913756UI)), GetRowValue(GetFocusedRow(DetailGrid), [Module].ur(Of String)(2591597233UI))), [Module].up(Of String)(341363825UI)), ToNumber(GetControlText(StatusLabel))), [Module].uq(Of String)(508823256UI)), GetControlText(ActionCombo)), [Module].up(Of String)(644330261UI)))
            _dataGateway.ExecuteNonQuery(_sqlText)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern again: after a Yes answer, one statement built from three columns of the
    ''' focused DetailGrid row runs, followed by one built from two columns plus the status number
    ''' and the action text.
    ''' </summary>
    Public Sub ArchiveEntry()
        If AskUser([Module].us(Of String)(868523720UI), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            _sqlText = ObjectToText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects([Module].us(Of String)(2714736955UI), GetRowValue(GetFocusedRow(DetailGrid), [Module].up(Of String)(1938115671UI))), [Module].ur(Of String)(3881439458UI)), GetRowValue(GetFocusedRow(DetailGrid), [Module].us(Of String)(866165080UI))), [Module].uq(Of String)(2010569982UI)), GetRowValue(GetFocusedRow(DetailGrid), [Module].uq(Of String)(2979280013UI))))
            _dataGateway.ExecuteNonQuery(_sqlText)
            ' This statement runs after the one above and uses the same kinds of pieces: two row
            ' columns, the StatusLabel number and the ActionCombo text.
            _sqlText = ObjectToText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects([Module].uq(Of String)(1790586453UI), GetRowValue(GetFocusedRow(DetailGrid), [Module].uq(Of String)(4116374135UI))), [Module].uq(Of String)(4214806796UI)), GetRowValue(GetFocusedRow(DetailGrid), [Module].us(Of String)(4230045733UI))), [Module].uq(Of String)(2870539896UI)), ToNumber(GetControlText(StatusLabel))), [Module].ur(Of String)(3493795800UI)), GetControlText(ActionCombo)), [Module].uq(Of String)(4205212208UI)))
            _dataGateway.ExecuteNonQuery(_sqlText)
        End If
    End Sub

    ''' <summary>
    ''' Same confirm-then-two-statements pattern. Like DeleteEntry, its first statement uses one
    ''' focused-row column twice.
    ''' </summary>
    Public Sub ArchiveAll()
        If AskUser([Module].uq(Of String)(502685206UI), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            _sqlText = ObjectToText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects([Module].ut(Of String)(2288255405UI), GetRowValue(GetFocusedRow(DetailGrid), [Module].ut(Of String)(4009929224UI))), [Module].ur(Of String)(3988980052UI)), GetRowValue(GetFocusedRow(DetailGrid), [Module].ut(Of String)(4009929224UI))), [Module].up(Of String)(3496083702UI)), GetRowValue(GetFocusedRow(DetailGrid), [Module].uq(Of String)(2979280013UI))))
            _dataGateway.ExecuteNonQuery(_sqlText)
            ' The second statement closes with the StatusLabel number and the ActionCombo text, as
            ' in the other three routines.
            _sqlText = ObjectToText(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects([Module].uq(Of String)(2989409252UI), GetRowValue(GetFocusedRow(DetailGrid), [Module].ut(Of String)(1221447365UI))), [Module].ur(Of String)(1865370001UI)), GetRowValue(GetFocusedRow(DetailGrid), [Module].up(Of String)(1810272962UI))), [Module].up(Of String)(341363825UI)), ToNumber(GetControlText(StatusLabel))), [Module].us(Of String)(3298959090UI)), GetControlText(ActionCombo)), [Module].us(Of String)(1117547850UI)))
            _dataGateway.ExecuteNonQuery(_sqlText)
        End If
    End Sub
End Class

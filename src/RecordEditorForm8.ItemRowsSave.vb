Partial Public Class RecordEditorForm8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts at 0 like any Integer field. InsertSummary and InsertDetail both pass it to
    ''' CountRelated and also send it as an int parameter.
    ''' </summary>
    Private fintNumber As Integer

    ''' <summary>
    ''' Its text is trimmed and sent as a varchar parameter by SaveRecord.
    ''' </summary>
    Friend txtDistrict As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Declared as a Label. In SaveRecord, Val of its text being above 0 decides whether
    ''' InsertDetail runs, and InsertDetail sends ParseNumber of the text as a float twice.
    ''' </summary>
    Friend txtCurrency As System.Windows.Forms.Label

    ''' <summary>
    ''' Writes the checked rows of _itemsGrid to the database. When _editMode is 0, one statement
    ''' built from result runs first. After that, each row whose check cell equals True produces two
    ''' statements, run in grid order. With no rows, or none checked, only the first statement (if
    ''' any) runs.
    ''' </summary>
    Public Sub ExportGridRows(ByVal result As Integer)
        ' The opening statement runs only in edit mode 0. In any other mode the loop starts
        ' straight away.
        If _editMode = 0 Then
            ' result is appended as text, so a result of 42 adds "42" to the statement.
            _sqlText = [Module].ut(Of String)(2573888108UI) & CStr(result)
            _database.ExecuteNonQuery(_sqlText)
        End If
        For rowIndex As Integer = 0 To _itemsGrid.Rows.Count - 1
            ' Rows whose cell does not compare equal to True are skipped entirely, so neither of
            ' the two statements runs for them.
            If _itemsGrid.Rows(rowIndex).Cells([Module].us(Of String)(215681166UI)).Value = True Then
                ' The first per-row statement places result and then two cell values, each
                ' preceded by the same [Module] separator, and closes with one more [Module]
                ' piece.
                _sqlText = CStr([Module].ut(Of String)(3620364655UI) & CStr(result) & [Module].up(Of String)(4206165420UI) &
                    _itemsGrid.Rows(rowIndex).Cells([Module].us(Of String)(2384351046UI)).Value & [Module].up(Of String)(4206165420UI) &
                    _itemsGrid.Rows(rowIndex).Cells([Module].ut(Of String)(4284276534UI)).Value & [Module].us(Of String)(209275665UI))
                _database.ExecuteNonQuery(_sqlText)
                ' The second per-row statement interleaves eight cell values with [Module] pieces
                ' in a fixed order. Cell values are concatenated as they are, with no conversion.
                _sqlText = CStr([Module].ut(Of String)(3440402822UI) &
                    _itemsGrid.Rows(rowIndex).Cells([Module].ut(Of String)(3369624975UI)).Value & [Module].us(Of String)(3384342556UI) &
                    _itemsGrid.Rows(rowIndex).Cells([Module].up(Of String)(3348291343UI)).Value & [Module].up(Of String)(3720221498UI) &
                    _itemsGrid.Rows(rowIndex).Cells([Module].uq(Of String)(718491072UI)).Value & [Module].us(Of String)(2369193991UI) &
                    _itemsGrid.Rows(rowIndex).Cells([Module].uq(Of String)(837360428UI)).Value & [Module].ut(Of String)(3035951974UI) &
                    _itemsGrid.Rows(rowIndex).Cells([Module].ur(Of String)(1289593704UI)).Value & [Module].ut(Of String)(1169542871UI) &
                    _itemsGrid.Rows(rowIndex).Cells([Module].ur(Of String)(2512456260UI)).Value & [Module].uq(Of String)(2840516870UI) &
                    _itemsGrid.Rows(rowIndex).Cells([Module].uq(Of String)(243013648UI)).Value & [Module].uq(Of String)(3545448095UI) &
                    _itemsGrid.Rows(rowIndex).Cells([Module].ur(Of String)(2602146360UI)).Value)
                _database.ExecuteNonQuery(_sqlText)
            End If
        Next
    End Sub

    Public Sub ResetForm()

    End Sub
    ''' <summary>
    ''' Computes the next sequence number for the record, gets a name from FetchName, and saves
    ''' through a stored procedure. It then optionally calls InsertSummary and InsertDetail. Both
    ''' follow-ups receive dattariffdateTo and the fetched name. Either, both or neither may run,
    ''' and the summary always runs before the detail.
    ''' </summary>
    Public Sub SaveRecord(ByVal strStateCode As String, ByVal strStateDesc As String, ByVal dattariffdatefrom As Integer, ByVal dattariffdateTo As Integer)
        Dim intCount As Integer = 0
        ' The count query is filtered by dattariffdatefrom, strStateDesc and the current user id.
        _sqlText = [Module].us(Of String)(664432913UI) & CStr(dattariffdatefrom) & [Module].up(Of String)(2974375904UI) & strStateDesc & [Module].us(Of String)(2134454278UI) & CStr(AppSettings.CurrentUserId)
        intCount = CInt(_database.GetRecordCount(_sqlText))
        ' The stored count plus one becomes the new number. A count of 4 gives 5, and no matching
        ' records gives 1.
        intCount += 1
        ' The result is sent as a varchar parameter and is also passed on as the second argument
        ' of both follow-up routines.
        Dim strSoNumber As String = FetchName(dattariffdatefrom, dattariffdateTo)

        ' Starts a stored-procedure call. Each AddParameter below adds one input, and
        ' ProcedureExec runs it at the end.
        _database.ProcedureCall([Module].ut(Of String)(2551668402UI), CommandKind.StoredProcedure)

        ' The start and end picker texts are sent as the two DateTime inputs.
        _database.AddParameter([Module].ut(Of String)(4104560457UI), SqlDataType.DateTime, _startDatePicker.Text, ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(1094283952UI), SqlDataType.DateTime, _endDatePicker.Text, ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(2214034658UI), SqlDataType.int, dattariffdatefrom, ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(1046112895UI), SqlDataType.int, intCount, ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(3362819260UI), SqlDataType.int, dattariffdateTo, ParamDirection.Input, True)
        ' BaseBox.Text is sent as raw text as a float here and again at 174, so both inputs always
        ' carry the same value.
        _database.AddParameter([Module].ur(Of String)(1351828534UI), SqlDataType.float, BaseBox.Text, ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(1335189290UI), SqlDataType.int, LabelField3.Text, ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(4118217635UI), SqlDataType.float, BaseBox.Text, ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(2058189521UI), SqlDataType.int, LabelField11.Text, ParamDirection.Input, True)
        ' GrandBox.Text is sent unparsed as a float.
        _database.AddParameter([Module].ut(Of String)(2523661179UI), SqlDataType.float, GrandBox.Text, ParamDirection.Input, True)
        _database.AddParameter([Module].us(Of String)(1012087830UI), SqlDataType.varchar, Trim(txtDistrict.Text), ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(3754046609UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(3827450346UI), SqlDataType.varchar, strSoNumber, ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(3578036574UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(3696905930UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(748378970UI), SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The current time is formatted to text when the parameter is added. The machine name
        ' before it and the user name after it record where the save happened and who made it.
        _database.AddParameter([Module].ut(Of String)(718694182UI), SqlDataType.DateTime, DateTime.Now.ToString([Module].uq(Of String)(1118840516UI)), ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(3883045204UI), SqlDataType.varchar, AppSettings.CurrentUserName, ParamDirection.Input, True)
        ' This varchar value is built from a [Module] piece, the trimmed customer text, another
        ' [Module] piece and the start picker text.
        _database.AddParameter([Module].uq(Of String)(832362095UI), SqlDataType.varchar, [Module].us(Of String)(1092197707UI) & Trim(CustomerBox.Text) & [Module].ut(Of String)(954249165UI) & _startDatePicker.Text, ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(1604164227UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter([Module].us(Of String)(4228806418UI), SqlDataType.int, AppSettings.CurrentUserId, ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(665946648UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.ProcedureExec()

        ' Val turns the text into a number, so a blank or "0" skips the summary and "150" runs it.
        If Val(TextBox14.Text) > 0 Then
            Call InsertSummary(dattariffdateTo, strSoNumber, strStateDesc)
        End If
        ' Checked on its own, separately from the test above, so the detail insert does not depend
        ' on whether the summary ran.
        If Val(txtCurrency.Text) > 0 Then
            Call InsertDetail(dattariffdateTo, strSoNumber, strStateDesc)
        End If


    End Sub
    ''' <summary>
    ''' Works out a number with CountRelated, saves the summary through a stored procedure, then
    ''' reports the number to the user. fintCountZ is sent as an int input, and fintNumber and
    ''' mintNumber are sent as well.
    ''' </summary>
    Public Sub InsertSummary(ByVal fintCountZ As Integer, ByVal fstrstring As String, ByVal fstrstring2 As String)
        ' The result is used three times: as an int input at 209, as a varchar input at 218 and in
        ' the closing message.
        Dim mintNumber As Integer = CountRelated(fintNumber)

        _database.ProcedureCall([Module].uq(Of String)(1004380941UI), CommandKind.StoredProcedure)

        ' Both DateTime inputs take the end picker text, so they always hold the same date.
        _database.AddParameter([Module].uq(Of String)(2498083131UI), SqlDataType.DateTime, _endDatePicker.Text, ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(2328768851UI), SqlDataType.DateTime, _endDatePicker.Text, ParamDirection.Input, True)

        _database.AddParameter([Module].ur(Of String)(2081395540UI), SqlDataType.int, fintNumber, ParamDirection.Input, True)
        _database.AddParameter([Module].us(Of String)(2027236395UI), SqlDataType.int, mintNumber, ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(2464870705UI), SqlDataType.int, fintCountZ, ParamDirection.Input, True)

        ' ParseNumber of TextBox14 is sent here and again at 214. This is the same box whose Val
        ' result controls whether SaveRecord calls this routine.
        _database.AddParameter([Module].ur(Of String)(1351828534UI), SqlDataType.float, ParseNumber(TextBox14.Text), ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(2725228283UI), SqlDataType.int, ParseNumber(LabelField11.Text), ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(1584980864UI), SqlDataType.float, ParseNumber(TextBox14.Text), ParamDirection.Input, True)
        ' CountLabel text is parsed and sent as an int.
        _database.AddParameter([Module].uq(Of String)(1784866995UI), SqlDataType.int, ParseNumber(CountLabel.Text), ParamDirection.Input, True)
        ' ReportBox text is trimmed and sent as varchar.
        _database.AddParameter([Module].ut(Of String)(191780418UI), SqlDataType.varchar, Trim(ReportBox.Text), ParamDirection.Input, True)
        _database.AddParameter([Module].us(Of String)(3889409681UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(753929508UI), SqlDataType.varchar, mintNumber, ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(3018788374UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(3696905930UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(1490489893UI), SqlDataType.varchar, [Module].ut(Of String)(716770861UI), ParamDirection.Input, True)
        _database.AddParameter([Module].us(Of String)(2483961874UI), SqlDataType.float, ParseNumber(FinalBox.Text), ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(1014510180UI), SqlDataType.float, [Module].ur(Of String)(3843872852UI), ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(1037121878UI), SqlDataType.float, [Module].uq(Of String)(4285114660UI), ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(4099009919UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(1583057241UI), SqlDataType.int, [Module].ut(Of String)(844635106UI), ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(1655661499UI), SqlDataType.int, [Module].ut(Of String)(844635106UI), ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(2683176035UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(3003840024UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        ' DBNull.Value sends SQL NULL for this DateTime input on every call.
        _database.AddParameter([Module].uq(Of String)(2270473658UI), SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)

        _database.AddParameter([Module].us(Of String)(303353630UI), SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' Timestamp, machine name and user name are added the same way as in SaveRecord.
        _database.AddParameter([Module].up(Of String)(888605245UI), SqlDataType.DateTime, DateTime.Now.ToString([Module].uq(Of String)(1118840516UI)), ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(1721184068UI), SqlDataType.varchar, AppSettings.CurrentUserName, ParamDirection.Input, True)

        _database.AddParameter([Module].ur(Of String)(2347563696UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        ' This varchar value joins [Module] pieces with the trimmed customer text and the start
        ' picker text.
        _database.AddParameter([Module].up(Of String)(632919827UI), SqlDataType.varchar, [Module].up(Of String)(1630839212UI) & Trim(CustomerBox.Text) & [Module].ur(Of String)(3418409147UI) & _startDatePicker.Text, ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(2433242253UI), SqlDataType.int, AppSettings.CurrentUserId, ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(3889363298UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.ProcedureExec()

        ' The message appears only after ProcedureExec returns, and it shows the number computed
        ' at the start.
        MsgBox([Module].uq(Of String)(1008434288UI) & CStr(mintNumber), MsgBoxStyle.Information)

    End Sub
    ''' <summary>
    ''' Builds a remarks string, works out a number with CountRelated, and saves the detail through
    ''' a stored procedure. It then shows the number to the user.
    ''' </summary>
    Public Sub InsertDetail(ByVal fintCountZ As Integer, ByVal fstrstring As String, ByVal fstrstring2 As String)
        ' The remarks join ItemCountLabel, LabelField54 and CustomerBox texts, each preceded by a
        ' [Module] piece. Unlike elsewhere, CustomerBox text is not trimmed here.
        Dim strRemarks As String = [Module].ut(Of String)(1536887734UI) & ItemCountLabel.Text & [Module].uq(Of String)(158121120UI) & LabelField54.Text & [Module].up(Of String)(627523393UI) & CustomerBox.Text
        ' Gives the same result as in InsertSummary if fintNumber and whatever CountRelated reads
        ' have not changed between the two calls.
        Dim mintNumber As Integer = CountRelated(fintNumber)
        _database.ProcedureCall([Module].ut(Of String)(1496040431UI), CommandKind.StoredProcedure)
        _database.AddParameter([Module].us(Of String)(885994947UI), SqlDataType.DateTime, _endDatePicker.Text, ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(2616952487UI), SqlDataType.DateTime, _endDatePicker.Text, ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(2081395540UI), SqlDataType.int, fintNumber, ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(3609790284UI), SqlDataType.int, mintNumber, ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(3362819260UI), SqlDataType.int, fintCountZ, ParamDirection.Input, True)
        ' ParseNumber of txtCurrency is sent here and again at 256 as floats. This is the same
        ' text whose Val result controls whether SaveRecord calls this routine.
        _database.AddParameter([Module].us(Of String)(3444881840UI), SqlDataType.float, ParseNumber(txtCurrency.Text), ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(1335189290UI), SqlDataType.int, ParseNumber(LabelField11.Text), ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(1584980864UI), SqlDataType.float, ParseNumber(txtCurrency.Text), ParamDirection.Input, True)
        ' The quantity comes from AppSettings.DefaultQuantity, not from a control on the form.
        _database.AddParameter([Module].us(Of String)(2429733275UI), SqlDataType.int, ParseNumber(AppSettings.DefaultQuantity), ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(191780418UI), SqlDataType.varchar, strRemarks, ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(2620338611UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(753929508UI), SqlDataType.varchar, mintNumber, ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(3578036574UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(4191841755UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(3051594336UI), SqlDataType.varchar, [Module].us(Of String)(3048094868UI), ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(920919606UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(3690807881UI), SqlDataType.float, [Module].ur(Of String)(3843872852UI), ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(1037121878UI), SqlDataType.float, [Module].ur(Of String)(3843872852UI), ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(1939665309UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter([Module].ut(Of String)(3176937163UI), SqlDataType.int, [Module].ut(Of String)(844635106UI), ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(2745951082UI), SqlDataType.int, [Module].uq(Of String)(4285114660UI), ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(3552236855UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(4239653272UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        ' DBNull.Value sends SQL NULL for this DateTime input.
        _database.AddParameter([Module].uq(Of String)(2270473658UI), SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(1780977468UI), SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(498321512UI), SqlDataType.DateTime, DateTime.Now.ToString([Module].uq(Of String)(1118840516UI)), ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(1721184068UI), SqlDataType.varchar, AppSettings.CurrentUserName, ParamDirection.Input, True)
        _database.AddParameter([Module].ur(Of String)(2347563696UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter([Module].up(Of String)(632919827UI), SqlDataType.varchar, [Module].us(Of String)(1092197707UI) & Trim(CustomerBox.Text) & [Module].ut(Of String)(954249165UI) & _startDatePicker.Text, ParamDirection.Input, True)
        _database.AddParameter([Module].us(Of String)(4228806418UI), SqlDataType.int, AppSettings.CurrentUserId, ParamDirection.Input, True)
        _database.AddParameter([Module].uq(Of String)(3407567780UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The procedure runs once, with every parameter added above.
        _database.ProcedureExec()

        ' Shown after ProcedureExec returns, with the number computed at the start of the routine.
        MsgBox([Module].up(Of String)(2130625015UI) & CStr(mintNumber), MsgBoxStyle.Information)

    End Sub
    Public Sub AdjustAmountPrimary(ByVal recordId As Integer, ByVal lineNumber As Integer, ByVal itemCount As Integer, ByVal amount As Double, ByVal rate As Double)

    End Sub
    Public Sub AdjustAmountSecondary(ByVal recordId As Integer, ByVal lineNumber As Integer, ByVal itemCount As Integer, ByVal amount As Double, ByVal rate As Double)

    End Sub
    Public Sub SetStatusText(ByVal text As String, ByVal index As Integer)

    End Sub
    Public Sub SetStatusColor(ByVal text As String, ByVal index As Integer)

    End Sub

End Class

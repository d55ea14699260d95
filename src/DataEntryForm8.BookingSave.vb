Partial Public Class DataEntryForm8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the order in a fixed sequence that the later steps rely on. It derives a reference
    ''' from the category, runs the main stored procedure, and reads the resulting number into
    ''' CodeLabel. It then writes the checked grid total, saves the grid rows, resets the shared
    ''' counter fields, and lets InsertOrderDetail and SaveOrderItem fill those fields. A final
    ''' statement writes the counters back against the same CodeLabel number. Moving a step changes
    ''' which values that final statement sees.
    ''' </summary>
    Public Sub SaveOrder()

        Dim selectedType As String = GetText(CategoryComboBox)

        Dim openCount As Integer
        Dim referenceText As String
        Dim prefixText As String

        ' Only two category values get past this check. The Else branch handles a match with the
        ' first value. The inner branch handles a match with the second value. Any other text
        ' shows a message, moves focus back to the combo and leaves before anything is written.
        If CompareStrings(selectedType, [Module].up(Of String)(668803350UI), False) <> 0 Then

            If CompareStrings(selectedType, [Module].ur(Of String)(1855811393UI), False) <> 0 Then
                ' Nothing has been changed at this point, so leaving here needs no clean-up.
                ShowMessage([Module].uq(Of String)(4286130061UI), MsgBoxStyle.Information, Nothing)
                FocusControl(CategoryComboBox)
                Exit Sub
            End If

            SetText(NoteLabel, IntToString(CountByCode([Module].up(Of String)(3356494300UI))))

            ' In this branch the same module string keys both CountByCode and LookupName. In the
            ' Else branch the two calls use different keys.
            prefixText = LookupName([Module].up(Of String)(3356494300UI))

            openCount = CountOpenItems(RoundDouble(ParseDouble(GetText(NoteLabel))))

            referenceText = ConcatTwoStrings(prefixText, IntToString(openCount))

        Else

            ' This mirrors the branch above, but with its own count key and its own lookup key.
            SetText(NoteLabel, IntToString(CountByCode([Module].up(Of String)(1587370298UI))))

            prefixText = LookupName([Module].ut(Of String)(1733448519UI))

            openCount = CountOpenItems(RoundDouble(ParseDouble(GetText(NoteLabel))))

            referenceText = ConcatTwoStrings(prefixText, IntToString(openCount))

        End If

        ' The row is found by the position of ItemComboBox's selection in the first table of
        ' _auxDataSet. The combo's item order must therefore match that table's row order, or the
        ' wrong row's field is read.
        Dim rowType = GetRowField(GetRow(GetRows(GetTable(GetTables(_auxDataSet), 0)), GetSelectedIndex(ItemComboBox)), [Module].ur(Of String)(3670227849UI))

        ' All eight rate and amount values start at 0. If rowType matches none of the cases below,
        ' every one of them reaches the stored procedure as 0.
        Dim firstRateA As Double = 0 : Dim firstAmountA As Double = 0

        Dim secondRateA As Double = 0 : Dim secondAmountA As Double = 0 : Dim firstRateB As Double = 0
        Dim firstAmountB As Double = 0 : Dim secondRateB As Double = 0 : Dim secondAmountB As Double = 0

        ' Each case fills either the first pair of slots or the second, never both. The A values
        ' always come from blap and blao, and the B values always come from blan and blam. The
        ' slots that are not filled stay 0.
        If CompareObjectsEqual(rowType, [Module].uq(Of String)(2963965967UI), False) Then

            firstRateA = 0 : firstAmountA = 0
            ' The rate is parsed, formatted with a module-supplied pattern, and parsed again. The
            ' stored value is therefore limited to whatever that pattern keeps. The pattern keys
            ' differ between the A and B sides and between the cases.
            secondRateA = ParseDouble2(FormatText(ParseDouble(GetText(blap)), [Module].up(Of String)(2413454263UI)))
            ' Amounts are parsed as typed, with no formatting round trip.
            secondAmountA = ParseDouble(GetText(blao))
            firstRateB = 0 : firstAmountB = 0
            secondRateB = ParseDouble2(FormatText(ParseDouble(GetText(blan)), [Module].ur(Of String)(2593578110UI)))
            secondAmountB = ParseDouble(GetText(blam))

        ElseIf CompareObjectsEqual(rowType, [Module].ur(Of String)(902364592UI), False) Then

            ' This case fills the first slots instead. It uses the A and B format keys in the
            ' reverse order from the case above.
            firstRateA = ParseDouble2(FormatText(ParseDouble(GetText(blap)), [Module].ur(Of String)(2593578110UI)))
            firstAmountA = ParseDouble(GetText(blao))
            secondRateA = 0 : secondAmountA = 0
            firstRateB = ParseDouble2(FormatText(ParseDouble(GetText(blan)), [Module].up(Of String)(2413454263UI)))
            firstAmountB = ParseDouble(GetText(blam))
            secondRateB = 0 : secondAmountB = 0

        ElseIf CompareObjectsEqual(rowType, [Module].uq(Of String)(6833245UI), False) Then

            ' This has the same slot layout as the first case, but with a different format key on
            ' the A side.
            firstRateA = 0 : firstAmountA = 0
            secondRateA = ParseDouble2(FormatText(ParseDouble(GetText(blap)), [Module].ut(Of String)(289933544UI)))
            secondAmountA = ParseDouble(GetText(blao))
            firstRateB = 0 : firstAmountB = 0
            secondRateB = ParseDouble2(FormatText(ParseDouble(GetText(blan)), [Module].up(Of String)(2413454263UI)))
            secondAmountB = ParseDouble(GetText(blam))

        ElseIf CompareObjectsEqual(rowType, [Module].uq(Of String)(1738274147UI), False) Then

            ' This has the same slot layout as the second case, with another A-side format key.
            firstRateA = ParseDouble2(FormatText(ParseDouble(GetText(blap)), [Module].us(Of String)(630989048UI)))
            firstAmountA = ParseDouble(GetText(blao))
            secondRateA = 0 : secondAmountA = 0
            firstRateB = ParseDouble2(FormatText(ParseDouble(GetText(blan)), [Module].up(Of String)(2413454263UI)))
            firstAmountB = ParseDouble(GetText(blam))
            secondRateB = 0 : secondAmountB = 0

        ElseIf ObjectToBool(ObjectToBool(CompareObjects(rowType, [Module].us(Of String)(3585625817UI), False)) OrElse
            ObjectToBool(CompareObjects(rowType, [Module].ut(Of String)(2902273881UI), False))) Then

            firstRateA = 0 : firstAmountA = 0 : secondRateA = 0 : secondAmountA = 0 : firstRateB = 0
            firstAmountB = 0 : secondRateB = 0 : secondAmountB = 0

        End If

        ' From here until ExecuteCommand, every AddParameter attaches to the command set on
        ' _dataAccess. Issuing another command on _dataAccess in between would interfere with this
        ' one.
        _dataAccess.SetCommand([Module].up(Of String)(3228651591UI), CommandKind.StoredProcedure)
        ' The value is parsed as Double but declared as an int parameter, so the data layer must
        ' convert it.
        _dataAccess.AddParameter([Module].up(Of String)(1020515487UI), SqlDataType.int, ParseDouble(GetText(OutputTextBox)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(764830069UI), SqlDataType.varchar, [Module].us(Of String)(2911644439UI), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(1401924557UI), SqlDataType.varchar, [Module].uq(Of String)(341748842UI), ParamDirection.Input, True)
        ' The category is read fresh from the combo here.
        _dataAccess.AddParameter([Module].uq(Of String)(2089340974UI), SqlDataType.varchar, GetText(CategoryComboBox), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(3592575594UI), SqlDataType.int, openCount, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(1789138216UI), SqlDataType.varchar, referenceText, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(1075175386UI), SqlDataType.DateTime, FormatText(GetPickerValue(UntilDatePicker), AppSettings.DbDateFormat), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(2574691090UI), SqlDataType.int, GetObjectValue(GetEditValue(blco)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(2429733275UI), SqlDataType.int, GetObjectValue(GetEditValue(PrimaryLookUp)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(24737658UI), SqlDataType.varchar, TrimText(GetText(RemarkTextBox)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(1729858032UI), SqlDataType.DateTime, FormatText(GetPickerValue(FromDatePicker), AppSettings.DbDateFormat), ParamDirection.Input, True)

        ' NameTextBox is parsed as a number and sent as a float.
        _dataAccess.AddParameter([Module].ut(Of String)(2531249139UI), SqlDataType.float, ParseDouble(GetText(NameTextBox)), ParamDirection.Input, True)

        _dataAccess.AddParameter([Module].uq(Of String)(3464173808UI), SqlDataType.DateTime, FormatText(GetPickerValue(ToDatePicker), AppSettings.DbDateFormat), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(108285369UI), SqlDataType.int, GetObjectValue(GetSelectedValue(ItemComboBox)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(39580052UI), SqlDataType.float, ParseDouble(GetText(blak)), ParamDirection.Input, True)
        ' The rate and amount slots are sent in this order: second A, second B, first A, first B.
        ' Each parameter name must pair with its slot.
        _dataAccess.AddParameter([Module].up(Of String)(2251580729UI), SqlDataType.float, secondRateA, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(1546109374UI), SqlDataType.float, secondAmountA, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(3765019313UI), SqlDataType.float, secondRateB, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(3647513566UI), SqlDataType.float, secondAmountB, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(3779863340UI), SqlDataType.float, firstRateA, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(1750546855UI), SqlDataType.float, firstAmountA, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(234428164UI), SqlDataType.float, firstRateB, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(405405327UI), SqlDataType.float, firstAmountB, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(2132354912UI), SqlDataType.float, ParseDouble(GetText(blal)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(3105472516UI), SqlDataType.float, ParseDouble(GetText(blaq)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(63058016UI), SqlDataType.int, ParseDouble(GetText(_filterFromLabel)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(2104981231UI), SqlDataType.int, ParseDouble(GetText(TotalLabel)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(878838884UI), SqlDataType.float, ParseDouble(GetText(blae)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(3559071758UI), SqlDataType.float, ParseDouble(GetText(blab)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(1692662655UI), SqlDataType.float, ParseDouble(GetText(BalanceTextBox)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(4200145654UI), SqlDataType.float, ParseDouble(GetText(blac)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(1065125764UI), SqlDataType.float, ParseDouble(GetText(blag)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(2706407057UI), SqlDataType.float, ParseDouble(GetText(TaxTextBox)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(1794007858UI), SqlDataType.float, ParseDouble(GetText(SubtotalTextBox)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(2461058601UI), SqlDataType.float, ParseDouble(GetText(UnitPriceTextBox)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(3740243066UI), SqlDataType.float, ParseDouble(GetText(DiscountTextBox)), ParamDirection.Input, True)
        ' AdvanceTextBox is sent twice, under two different parameter names, with the same parsed
        ' value.
        _dataAccess.AddParameter([Module].ut(Of String)(2636999002UI), SqlDataType.float, ParseDouble(GetText(AdvanceTextBox)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(2195036221UI), SqlDataType.float, ParseDouble(GetText(AdvanceTextBox)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(3022866138UI), SqlDataType.float, ParseDouble(GetText(WeightTextBox)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(303530675UI), SqlDataType.float, ParseDouble(GetText(blbu)), ParamDirection.Input, True)
        ' From here on, several parameters receive constant empty strings or zeros instead of form
        ' values.
        _dataAccess.AddParameter([Module].us(Of String)(4144839312UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(3180564380UI), SqlDataType.varchar, GetText(PhoneTextBox), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(3555330440UI), SqlDataType.varchar, TrimText(GetText(CountTextBox)), ParamDirection.Input, True)
        ' This constant string comes from the module, not from the form.
        _dataAccess.AddParameter([Module].us(Of String)(216047843UI), SqlDataType.varchar, [Module].ut(Of String)(3930096500UI), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(2214034658UI), SqlDataType.int, ParseDouble(GetText(NoteLabel)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(1422654698UI), SqlDataType.varchar, TrimText(GetText(SummaryTextBox)), ParamDirection.Input, True)
        ' A module string is passed as a float parameter, so the data layer has to convert it.
        _dataAccess.AddParameter([Module].ur(Of String)(2969083387UI), SqlDataType.float, [Module].up(Of String)(857781897UI), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(284505884UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(1494117110UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(3922675303UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(3024650983UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(531488895UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(504554662UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(2725157953UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(2633257684UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(399370271UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(1478532512UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(2368549885UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(3463760918UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(406604528UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(2240898362UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(1946425336UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(10186586UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(983304190UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(4045295496UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(369818930UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(2973025904UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(1119351050UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(3448812568UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(376707828UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(1003087456UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(3986718924UI), SqlDataType.int, 0, ParamDirection.Input, True)
        ' The machine name, the current time and AppSettings values record where and when the save
        ' ran.
        _dataAccess.AddParameter([Module].uq(Of String)(171760798UI), SqlDataType.varchar, GetComputerName(My.Computer), ParamDirection.Input, True)
        ' The time is formatted with DbDateFormat followed by a module-supplied suffix pattern.
        _dataAccess.AddParameter([Module].ur(Of String)(3098251879UI), SqlDataType.DateTime, DateTime.Now.ToString(ConcatTwoStrings(AppSettings.DbDateFormat, [Module].ur(Of String)(1748708429UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(2190794830UI), SqlDataType.varchar, AppSettings.bvyg, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(1282039800UI), SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)

        ' These parameters use Val on the raw Text instead of ParseDouble. Val reads only the
        ' leading number, so "12abc" becomes 12 and an empty box becomes 0.
        _dataAccess.AddParameter([Module].ut(Of String)(1772469048UI), SqlDataType.float, Val(UnitTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(2626722409UI), SqlDataType.float, Val(KindCodeTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(2947386398UI), SqlDataType.float, Val(blce.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(2578564348UI), SqlDataType.float, Val(KindValueTextBox.Text), ParamDirection.Input, True)

        _dataAccess.AddParameter([Module].uq(Of String)(3271896484UI), SqlDataType.float, Val(blci.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(786716462UI), SqlDataType.float, Val(blby.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(2656619109UI), SqlDataType.float, Val(LengthTextBox.Text), ParamDirection.Input, True)
        ' This block sends more constant zeros and an empty string.
        _dataAccess.AddParameter([Module].up(Of String)(2322878930UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(543417966UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(3739033591UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(3602704833UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(1373963153UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(1865203291UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(795210450UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(2024700710UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(2072120442UI), SqlDataType.int, AppSettings.bvzr, ParamDirection.Input, True)

        _dataAccess.ExecuteCommand()

        ' SumItemQuantity is called only after the procedure has run. Its result in CodeLabel
        ' becomes the order number for all later steps.
        CodeLabel.Text = SumItemQuantity(Val(NoteLabel.Text))

        Dim selectedTotal As Double = 0

        ' The loop sums one column over the rows whose flag column is True. For example, checked
        ' rows holding 100 and 50 give 150. Val turns non-numeric cell text into 0.
        For rowIndex As Integer = 0 To _detailGridView.RowCount - 1

            If _detailGridView.GetRowCellValue(rowIndex, [Module].us(Of String)(215681166UI)) = True Then
                selectedTotal += Val(_detailGridView.GetRowCellValue(rowIndex, [Module].ur(Of String)(483833876UI)))
            End If

        Next rowIndex

        ' The checked total and the order number from CodeLabel are spliced into the statement
        ' text.
        _sqlText = [Module].ur(Of String)(479089037UI) & selectedTotal & [Module].up(Of String)(2361219778UI) & Val(CodeLabel.Text)

        _dataAccess.ExecuteNonQuery(_sqlText)

        ' Grid rows are saved under the same order number.
        SaveGridRows(Val(CodeLabel.Text))

        _lookupKey = 0 : _lookupIndex = 0 : _balanceAmount = 0 : _maxValue = 0 : _defaultValue = 0 : _currentRowCount = 0 : _savedRowCount = 0

        ' The scalar result is keyed by PrimaryLookUp's value. It is shown in _balanceLabel and
        ' then tested.
        _sqlText = [Module].up(Of String)(1863192904UI) & Val(PrimaryLookUp.EditValue)

        _balanceLabel.Text = _dataAccess.byob(_sqlText)

        If Trim(_balanceLabel.Text) = [Module].ut(Of String)(1414187839UI) Then
            InsertOrderDetail(_branchCode, _nameText, Val(NoteLabel.Text), Val(CodeLabel.Text))
        End If

        ' This passes the same module string that SaveOrderItem tests for, so the call enters its
        ' posting branch.
        SaveOrderItem([Module].ur(Of String)(3126766598UI), Val(CodeLabel.Text))

        _sqlText = [Module].ut(Of String)(3256831326UI) & _lookupKey & [Module].up(Of String)(2865260652UI) & _lookupIndex & [Module].ut(Of String)(1820676109UI) &
            _balanceAmount & [Module].us(Of String)(382767914UI) & _maxValue & [Module].uq(Of String)(4181381133UI) & _defaultValue & [Module].us(Of String)(2924891760UI) & Val(CodeLabel.Text)

        _dataAccess.ExecuteNonQuery(_sqlText)


    End Sub

    ''' <summary>
    ''' Only the entry type that SaveOrder passes leads to any writes. The account type read from
    ''' blaw then decides which postings run. One value posts the blao amount and sets
    ''' _balanceAmount. A second value can post the blao amount, setting _maxValue, and the blam
    ''' amount, setting _defaultValue, in one call. Any other value posts nothing. Each posting goes
    ''' through InsertOrderHeader, which also shows a message.
    ''' </summary>
    Public Sub SaveOrderItem(ByVal entryType As String, ByVal orderNumber As Integer)

        ' For any other entryType, the method ends without a write.
        If CompareStrings(entryType, [Module].ur(Of String)(3126766598UI), False) <> 0 Then

            CompareStrings(entryType, [Module].ur(Of String)(3865984387UI), False)

        Else

            ' This text selects the posting case.
            Dim accountType = GetText(blaw)

            If CompareStrings(accountType, [Module].up(Of String)(1301828296UI), False) <> 0 Then

                ' This case may run both of the postings below, each guarded separately.
                If CompareStrings(accountType, [Module].uq(Of String)(125105792UI), False) = 0 Then

                    ' Only positive amounts are posted. Zero or negative skips the header and the
                    ' scalar query.
                    If ParseDouble(GetText(blao)) > 0 Then

                        ' The same amount is passed as both firstAmount and secondAmount. The
                        ' party id is the PrimaryLookUp value converted to Double and then
                        ' rounded, so 17.0 becomes 17.
                        InsertOrderHeader(orderNumber, ToInteger(AppSettings.bwcp), RoundDouble(ObjectToDouble(GetObjectValue(GetEditValue(PrimaryLookUp)))),
                             ParseDouble(GetText(blao)), ParseDouble(GetText(blao)), [Module].up(Of String)(2363166245UI))

                        ' The query is built from BranchNo, _pageNumber and AppSettings.bvyg. Its
                        ' scalar result is kept in _maxValue for SaveOrder's final update.
                        _sqlText = ConcatStrings({[Module].up(Of String)(2492069487UI), IntToString(AppSettings.BranchNo), [Module].ut(Of String)(2753920157UI),
                                     IntToString(_pageNumber), [Module].uq(Of String)(3349295641UI), AppSettings.bvyg, [Module].uq(Of String)(4205212208UI)})

                        _maxValue = ObjectToInt(_dataAccess.byob(_sqlText))

                    End If


                    ' This second posting also requires blax to equal the module string, in
                    ' addition to a positive blam amount.
                    If CompareStrings(GetText(blax), [Module].ur(Of String)(205596430UI), False) = 0 Then
                        If ParseDouble(GetText(blam)) > 0 Then
                            ' This uses AppSettings.bwcq as the account code and its own
                            ' description string.
                            InsertOrderHeader(orderNumber, ToInteger(AppSettings.bwcq), RoundDouble(ObjectToDouble(GetObjectValue(GetEditValue(PrimaryLookUp)))),
                                       ParseDouble(GetText(blam)), ParseDouble(GetText(blam)), [Module].us(Of String)(1648698472UI))

                            _sqlText = ConcatStrings({[Module].ut(Of String)(1813254912UI), IntToString(AppSettings.BranchNo), [Module].ut(Of String)(2753920157UI),
                                         IntToString(_pageNumber), [Module].us(Of String)(550891758UI), AppSettings.bvyg, [Module].uq(Of String)(4205212208UI)})

                            ' _defaultValue receives this scalar. The method then returns.
                            _defaultValue = ObjectToInt(_dataAccess.byob(_sqlText))
                            Exit Sub
                        End If
                    End If

                End If

            Else

                ' This is the match on the first account-type value. It posts blao with
                ' AppSettings.bwcr.
                If ParseDouble(GetText(blao)) > 0 Then
                    InsertOrderHeader(orderNumber, ToInteger(AppSettings.bwcr), RoundDouble(ObjectToDouble(GetObjectValue(GetEditValue(PrimaryLookUp)))),
                               ParseDouble(GetText(blao)), ParseDouble(GetText(blao)), [Module].ur(Of String)(2613824027UI))

                    _sqlText = ConcatStrings({[Module].up(Of String)(2492069487UI), IntToString(AppSettings.BranchNo), [Module].us(Of String)(1527866591UI),
                                 IntToString(_pageNumber), [Module].ut(Of String)(3694506409UI), AppSettings.bvyg, [Module].uq(Of String)(4205212208UI)})

                    ' Here the scalar goes to _balanceAmount instead.
                    _balanceAmount = ObjectToInt(_dataAccess.byob(_sqlText))

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' GetStockAmount(_pageNumber) is evaluated once, before the command is built. The same value
    ''' is sent as an int and as a varchar, and is shown in the closing message. Because _pageNumber
    ''' is shared state, it must be set before this runs. The procedure overwrites the command on
    ''' _dataAccess, so it must not be called between another command's set-up and its execution.
    ''' </summary>
    Public Sub InsertOrderHeader(ByVal orderNumber As Integer, ByVal accountCode As Integer, ByVal partyId As Integer,
                  ByVal firstAmount As Double, ByVal secondAmount As Double, ByVal description As String)

        Dim stockAmount = GetStockAmount(_pageNumber)

        _dataAccess.SetCommand([Module].up(Of String)(84792473UI), CommandKind.StoredProcedure)
        _dataAccess.AddParameter([Module].uq(Of String)(2498083131UI), SqlDataType.DateTime, FormatText(GetPickerValue(UntilDatePicker), AppSettings.DbDateFormat), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(1094283952UI), SqlDataType.DateTime, FormatText(GetPickerValue(UntilDatePicker), AppSettings.DbDateFormat), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(1568340004UI), SqlDataType.int, _pageNumber, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(1046112895UI), SqlDataType.int, stockAmount, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(3435476556UI), SqlDataType.int, orderNumber, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(3444881840UI), SqlDataType.float, firstAmount, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(2574691090UI), SqlDataType.int, accountCode, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(4118217635UI), SqlDataType.float, secondAmount, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(449629967UI), SqlDataType.int, partyId, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(2523661179UI), SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(2947760836UI), SqlDataType.varchar, description, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(3754046609UI), SqlDataType.varchar, TrimText(GetText(SummaryTextBox)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(1211789699UI), SqlDataType.varchar, stockAmount, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(3578036574UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(4191841755UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(1780977468UI), SqlDataType.varchar, GetComputerName(My.Computer), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(498321512UI), SqlDataType.DateTime, DateTime.Now.ToString(ConcatTwoStrings(AppSettings.DbDateFormat, [Module].uq(Of String)(3411558969UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(1645324537UI), SqlDataType.varchar, AppSettings.bvyg, ParamDirection.Input, True)
        ' This text joins module strings, the trimmed remark and FromDatePicker formatted with
        ' AppSettings.bwji.
        _dataAccess.AddParameter([Module].us(Of String)(2895222895UI), SqlDataType.varchar, [Module].ut(Of String)(579483105UI) & Trim(RemarkTextBox.Text) & [Module].uq(Of String)(2860472815UI) & Format(FromDatePicker.Value, AppSettings.bwji), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(1604164227UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(1282039800UI), SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(677838102UI), SqlDataType.varchar, "", ParamDirection.Input, True)

        _dataAccess.ExecuteCommand()

        ' Each successful header insert shows one message, so a single SaveOrderItem call can show
        ' two.
        MsgBox([Module].ut(Of String)(2360561608UI) & description & [Module].up(Of String)(1531349587UI) & stockAmount, MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' When _editState is 0, a statement keyed by the order number runs before any rows are
    ''' written. After that, each row whose flag column is True is written as one statement.
    ''' </summary>
    Public Sub SaveGridRows(ByVal orderNumber As Integer)

        If _editState = 0 Then

            _sqlText = ConcatTwoStrings([Module].ur(Of String)(2181104962UI), IntToString(orderNumber))

            _dataAccess.ExecuteNonQuery(_sqlText)

        End If

        ' Each row builds and runs its own statement, so rows written before a failure stay
        ' written.
        For rowIndex As Integer = 0 To GetRowCount(_detailGridView) - 1

            If CompareObjectsEqual(GetRowCellValue7(_detailGridView, rowIndex, [Module].up(Of String)(50263729UI)), True, False) Then

                ' The row statement joins the order number, one column read as a Double, another
                ' cell inserted as its own text, and a further cell. That last cell becomes 0 when
                ' it is Nothing. For example, order 42 with 3.5 in the numeric column puts "42"
                ' and "3.5" between the module separators.
                _sqlText = ToStringValue(ConcatObjects(ConcatObjects(ConcatObjects(ConcatObjects(ConcatStrings({[Module].up(Of String)(2115871322UI), IntToString(orderNumber),
                [Module].up(Of String)(4206165420UI), DoubleToString(ObjectToDouble(GetObjectValue(GetRowCellValue7(_detailGridView, rowIndex, [Module].ut(Of String)(78363602UI))))),
                [Module].ur(Of String)(3998653919UI)}), GetRowCellValue7(_detailGridView, rowIndex, [Module].us(Of String)(3284813957UI))),
                [Module].up(Of String)(4206165420UI)), ChooseValue(GetRowCellValue7(_detailGridView, rowIndex, [Module].uq(Of String)(1409542244UI)) Is Nothing,
                0, GetObjectValue(GetRowCellValue7(_detailGridView, rowIndex, [Module].uq(Of String)(1409542244UI))))),
                [Module].us(Of String)(209275665UI)))

                _dataAccess.ExecuteNonQuery(_sqlText)

            End If

        Next rowIndex

    End Sub

    ''' <summary>
    ''' This reads the last serial for the entry and party and adds one. It then runs the detail
    ''' procedure and reads back _lookupKey for SaveOrder. If AdvanceTextBox holds a positive
    ''' amount, it then inserts or updates a related record depending on how many records already
    ''' match the key.
    ''' </summary>
    Public Sub InsertOrderDetail(ByVal partyCode As String, ByVal partyName As String, ByVal entryNumber As Integer, ByVal orderNumber As Integer)

        Dim nextSerial As Integer = 0

        ' The party name goes through QuoteSqlText before it is spliced into the text. The entry
        ' number and branch are spliced in as digits.
        _sqlText = ConcatStrings({[Module].ut(Of String)(2453366067UI), IntToString(entryNumber), [Module].up(Of String)(2974375904UI), QuoteSqlText(partyName), [Module].ut(Of String)(3121036818UI),
                     IntToString(AppSettings.BranchNo)})

        nextSerial = ObjectToInt(_dataAccess.byob(_sqlText))

        ' For example, a scalar of 4 gives serial 5, and a scalar of 0 gives 1.
        nextSerial = nextSerial + 1

        ' The same status text is sent as a parameter here and passed to SaveNewEntry.
        Dim statusText = GetStatusText(entryNumber, orderNumber)

        _dataAccess.SetCommand([Module].ut(Of String)(2551668402UI), CommandKind.StoredProcedure)
        _dataAccess.AddParameter([Module].ut(Of String)(4104560457UI), SqlDataType.DateTime, FormatText(GetPickerValue(FromDatePicker), AppSettings.DbDateFormat), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(1094283952UI), SqlDataType.DateTime, FormatText(GetPickerValue(UntilDatePicker), AppSettings.DbDateFormat), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(2214034658UI), SqlDataType.int, entryNumber, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(1046112895UI), SqlDataType.int, nextSerial, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(3362819260UI), SqlDataType.int, orderNumber, ParamDirection.Input, True)
        ' UnitTextBox text is passed unparsed to two float parameters, so the data layer must
        ' convert it.
        _dataAccess.AddParameter([Module].up(Of String)(1968508991UI), SqlDataType.float, GetText(UnitTextBox), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(1503461628UI), SqlDataType.int, GetObjectValue(GetEditValue(blco)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(1584980864UI), SqlDataType.float, GetText(UnitTextBox), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(2058189521UI), SqlDataType.int, GetObjectValue(GetEditValue(PrimaryLookUp)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(3538157213UI), SqlDataType.float, GetText(blaq), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ut(Of String)(191780418UI), SqlDataType.varchar, TrimText(GetText(SummaryTextBox)), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(3754046609UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(621973154UI), SqlDataType.varchar, statusText, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(3018788374UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(4191841755UI), SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(303353630UI), SqlDataType.varchar, GetComputerName(My.Computer), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(888605245UI), SqlDataType.DateTime, DateTime.Now.ToString(ConcatTwoStrings(AppSettings.DbDateFormat, [Module].ur(Of String)(1748708429UI))), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].uq(Of String)(3883045204UI), SqlDataType.varchar, AppSettings.bvyg, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(3790828091UI), SqlDataType.varchar, [Module].up(Of String)(1630839212UI) & Trim(RemarkTextBox.Text) & [Module].uq(Of String)(2860472815UI) & Format(FromDatePicker.Value, AppSettings.bwji), ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].ur(Of String)(3202544874UI), SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].up(Of String)(2433242253UI), SqlDataType.int, AppSettings.BranchNo, ParamDirection.Input, True)
        _dataAccess.AddParameter([Module].us(Of String)(2808979378UI), SqlDataType.varchar, "", ParamDirection.Input, True)

        ' This runs the detail procedure before its key is looked up below.
        _dataAccess.ExecuteCommand()

        ' The scalar is kept in the _lookupKey field so that SaveOrder's final update can include
        ' it.
        _sqlText = [Module].us(Of String)(2647438080UI) & AppSettings.BranchNo & [Module].us(Of String)(1527866591UI) & entryNumber & [Module].us(Of String)(1817340864UI) & AppSettings.bvyg & [Module].up(Of String)(644330261UI)

        _lookupKey = _dataAccess.byob(_sqlText)

        Dim existingCount = 0

        ' Val turns the key into a number for the count query.
        _sqlText = [Module].us(Of String)(1616152419UI) & Val(_lookupKey)

        existingCount = _dataAccess.byob(_sqlText)

        ' Only a positive advance leads to a write here. A count of 0 creates a new entry, a count
        ' of 1 updates the existing one, and any larger count writes nothing.
        If Val(AdvanceTextBox.Text) > 0 Then

            Select Case existingCount

                Case 0
                    SaveNewEntry(Val(CodeLabel.Text), statusText, partyName)

                Case 1
                    ' The update text takes the dates in AppSettings.SqlDateFormat, not
                    ' DbDateFormat. Report and remark text are quoted with QuoteSqlText, while the
                    ' numbers go in through Val. It ends with _pageNumber and AppSettings.bwgj.
                    _sqlText = [Module].uq(Of String)(3956034580UI) & Format(FromDatePicker.Value, AppSettings.SqlDateFormat) & [Module].us(Of String)(2550211066UI) & Format(UntilDatePicker.Value, AppSettings.SqlDateFormat) & [Module].ut(Of String)(3926399067UI) &
                        _pageNumber & [Module].ut(Of String)(6197831UI) & Val(AdvanceTextBox.Text) & [Module].ur(Of String)(2161434857UI) & Val(PrimaryLookUp.EditValue) & [Module].ut(Of String)(3664874283UI) & Val(AdvanceTextBox.Text) & [Module].us(Of String)(2724740411UI) & Val(TotalLabel.Text) & [Module].uq(Of String)(947240262UI) & QuoteSqlText(Trim(ReportTextBox.Text)) & [Module].ut(Of String)(2540576103UI) & Val(blae.Text) &
                        [Module].up(Of String)(2357608151UI) & QuoteSqlText(Trim(RemarkTextBox.Text)) & [Module].uq(Of String)(2860472815UI) & Format(FromDatePicker.Value, AppSettings.bwji) & [Module].uq(Of String)(1025182327UI) &
                        Val(CodeLabel.Text) & [Module].ut(Of String)(1497840874UI) & _pageNumber & [Module].up(Of String)(703868830UI) & AppSettings.bwgj

                    _dataAccess.ExecuteNonQuery(_sqlText)

            End Select

        End If

    End Sub

    ''' <summary>
    ''' This doubles every single quote so the text can sit inside a quoted SQL literal. For
    ''' example, a'b becomes a''b.
    ''' </summary>
    Private Shared Function QuoteSqlText(ByVal value As String) As String
        Return Strings.Replace(value, "'", "''")
    End Function

End Class

Partial Public Class ReportForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves one record in two steps. A scalar query first yields newNumber from _recordId, the
    ''' period and the company, and then a stored-procedure call is built parameter by parameter and
    ''' run. Both steps use the shared _command and overwrite _sqlText. SaveAllRecords calls it only
    ''' under its ActionCaption test.
    ''' </summary>
    Public Sub SaveHeader()
        Dim criteria As String = ""
        ' The criteria text carries both ends of the period from AppSettings, so the number
        ' returned by the next query depends on the period as well as on the record and the
        ' company.
        criteria = "" & Format(AppSettings.PeriodStart, "") & "" & Format(AppSettings.PeriodEnd, "") & ""
        Dim newNumber As Integer = 0
        _sqlText = "" & _recordId & "" & criteria & "" & AppSettings.CompanyId
        ' CInt takes the scalar as it comes back. A whole number passes through, and a fractional
        ' one is rounded half to even (2.5 gives 2). A DBNull result throws before any parameter
        ' is added.
        newNumber = CInt(_command.ExecuteScalar(_sqlText))
        ' SetCommand starts a new stored-procedure call on _command, and every AddParameter call
        ' below must come after it and before Execute.
        _command.SetCommand("", CommandKind.StoredProcedure)
        ' Both date parameters get OrderDateEdit's value as text shaped by AppSettings.DateFormat,
        ' so they always carry the same date. Changing DateFormat changes what reaches these
        ' DateTime parameters.
        _command.AddParameter("", SqlDataType.DateTime, Format(OrderDateEdit.EditValue, AppSettings.DateFormat), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.DateTime, Format(OrderDateEdit.EditValue, AppSettings.DateFormat), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, _recordId, ParamDirection.Input, True)
        ' newNumber from the scalar query above goes in here, next to _recordId.
        _command.AddParameter("", SqlDataType.int, newNumber, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        ' Val reads the leading number of the text and ignores the rest: "125.50" gives 125.5,
        ' "12abc" gives 12, and a blank or non-numeric box gives 0 rather than an error. The same
        ' amount is passed as a float three times in this call.
        _command.AddParameter("", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, AppSettings.HeaderAccountId, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        ' Val of the lookup's EditValue is a Double handed to an int parameter. The same customer
        ' value is passed again further down, together with the lookup's display text.
        _command.AddParameter("", SqlDataType.int, Val(CustomerLookUp.EditValue), ParamDirection.Input, True)
        ' This text parameter joins the quantity, category, currency and code texts with the
        ' amount. The amount is a Double turned into text by &, which follows the current culture,
        ' so 12.5 may appear as 12,5 on a machine that uses a decimal comma.
        _command.AddParameter("", SqlDataType.varchar, "" & QuantityTextBox.Text & "" & CategoryLookUp.Text & "" & CurrencyLookup.Text & "" & CodeEdit.Text & "" & Val(AmountTextBox.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, Trim(EmailBox.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, PriceTextBox.Text, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        ' AmountLabel's text reaches an int parameter through Val, so a label showing "17" passes
        ' 17 and a blank one passes 0.
        _command.AddParameter("", SqlDataType.int, Val(AmountLabel.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, Val(CustomerLookUp.EditValue), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, CustomerLookUp.Text, ParamDirection.Input, True)
        ' Each branch adds one text parameter and one DateTime parameter, so the count and order
        ' stay the same under either AppSettings.PostingMode. Only the second branch sends DBNull
        ' instead of OrderDateEdit's date.
        If AppSettings.PostingMode = "" Then
            _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            _command.AddParameter("", SqlDataType.DateTime, Format(OrderDateEdit.EditValue, AppSettings.DateFormat), ParamDirection.Input, True)
        Else
            _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
            _command.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        ' These pass the machine name, the current time formatted by AppSettings.DateFormat and
        ' AppSettings.UserName. SaveDetail passes the same three values.
        _command.AddParameter("", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateFormat & ""), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.Execute()
    End Sub

    ''' <summary>
    ''' Follows the same two steps as SaveHeader with its own values. The scalar query is keyed by
    ''' _categoryFilterId instead of _recordId, the amounts come from PriceTextBox2 and the account
    ''' from AppSettings.DetailAccountId. There is no PostingMode branch, so its call has fewer
    ''' parameters. SaveAllRecords calls it last, under its SecondResultLabel test.
    ''' </summary>
    Public Sub SaveDetail()
        Dim criteria As String = ""
        criteria = "" & Format(AppSettings.PeriodStart, "") & "" & Format(AppSettings.PeriodEnd, "") & ""
        Dim newNumber As Integer = 0
        ' Uses the same criteria and company as SaveHeader's query, but the key is
        ' _categoryFilterId, so the two methods can get different numbers for the same period.
        _sqlText = "" & _categoryFilterId & "" & criteria & "" & AppSettings.CompanyId
        newNumber = CInt(_command.ExecuteScalar(_sqlText))
        _command.SetCommand("", CommandKind.StoredProcedure)
        _command.AddParameter("", SqlDataType.DateTime, Format(OrderDateEdit.EditValue, AppSettings.DateFormat), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.DateTime, Format(OrderDateEdit.EditValue, AppSettings.DateFormat), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, _categoryFilterId, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, newNumber, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        ' PriceTextBox2 is read through Val three times in this call, so all three float
        ' parameters always agree. A blank box sends 0 to each.
        _command.AddParameter("", SqlDataType.float, Val(PriceTextBox2.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, Val(PeriodLookUp.EditValue), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(PriceTextBox2.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, AppSettings.DetailAccountId, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(PriceTextBox2.Text), ParamDirection.Input, True)
        ' AddressBox text is trimmed of leading and trailing spaces, while the PriceTextBox text
        ' two parameters later is passed untrimmed.
        _command.AddParameter("", SqlDataType.varchar, Trim(AddressBox.Text), ParamDirection.Input, True)
        ' Built exactly as in SaveHeader, including the culture-dependent text of
        ' Val(AmountTextBox.Text), so both calls receive the same string for the same form state.
        _command.AddParameter("", SqlDataType.varchar, "" & QuantityTextBox.Text & "" & CategoryLookUp.Text & "" & CurrencyLookup.Text & "" & CodeEdit.Text & "" & Val(AmountTextBox.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, PriceTextBox.Text, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, Val(AmountLabel.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateFormat & ""), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.Execute()
    End Sub

    ''' <summary>
    ''' Posts one item against documentId in a fixed order. It finds accountId from documentType and
    ''' then subAccountId, lets InsertAdjustment write, looks up entryId and runs the stored
    ''' procedure. It then reads and writes back the document's three totals, writes amount, and
    ''' builds a summary from the document's rows for the item's line. Every step shares _command
    ''' and _sqlText. Each scalar goes through CInt or CDbl, which throw on a DBNull result and so
    ''' stop the sequence at that step.
    ''' </summary>
    Public Sub InsertItem(ByVal documentType As Integer, ByVal itemId As Integer, ByVal documentId As Integer, ByVal rowNumber As Integer, ByVal itemCode As String, ByVal itemName As String, ByVal description As String, ByVal amount As Double, ByVal notes As String, ByVal isPosted As Boolean)
        Dim accountId As Integer
        Dim customerId As Integer
        Dim referenceId As Integer
        ' Types 4, 12 and 32 and type 13 are separate branches, each building its account query
        ' from itemId; any other type builds it without itemId. All three branches take customerId
        ' from CustomerLookUp and set referenceId to itemId.
        Select Case documentType
            Case 4, 12, 32
                _sqlText = "" & itemId
                accountId = CInt(_command.ExecuteScalar(_sqlText))
                ' CInt of the lookup's EditValue: a lookup holding 7 gives 7, while a DBNull value
                ' throws.
                customerId = CInt(CustomerLookUp.EditValue)
                referenceId = itemId
            Case 13
                _sqlText = "" & itemId
                accountId = CInt(_command.ExecuteScalar(_sqlText))
                customerId = CInt(CustomerLookUp.EditValue)
                referenceId = itemId
            Case Else
                _sqlText = ""
                accountId = CInt(_command.ExecuteScalar(_sqlText))
                customerId = CInt(CustomerLookUp.EditValue)
                referenceId = itemId
        End Select
        Dim subAccountId As Integer = 0
        _sqlText = "" & accountId & "" & itemName
        ' subAccountId is looked up from accountId together with itemName, so it can only be found
        ' after the branch above has settled accountId.
        subAccountId = CInt(_command.ExecuteScalar(_sqlText))
        ' InsertAdjustment runs before the entryId query below and receives every id found so far.
        InsertAdjustment(accountId, customerId, referenceId, subAccountId, documentId, description, amount, notes, isPosted)
        _sqlText = "" & accountId & "" & subAccountId & "" & AppSettings.CompanyId & "" & My.Computer.Name & "" & AppSettings.UserName & ""
        ' entryId comes from accountId, subAccountId, the company, the machine name and the user
        ' name. It is then passed to the procedure below next to documentId.
        Dim entryId As Integer = CInt(_command.ExecuteScalar(_sqlText))
        ' This stored-procedure call comes after all the lookups because it needs documentId,
        ' entryId, accountId and amount together.
        _command.SetCommand("", CommandKind.StoredProcedure)
        _command.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, documentId, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, entryId, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, accountId, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, amount, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.Execute()
        ' Three scalars keyed by documentId are read one after another, after the procedure above
        ' has run. Each CDbl throws on a DBNull result, and a whole-number result becomes a Double
        ' such as 150.0.
        Dim debitTotal As Double = 0
        Dim creditTotal As Double = 0
        Dim balance As Double = 0
        _sqlText = "" & documentId & ""
        debitTotal = CDbl(_command.ExecuteScalar(_sqlText))
        _sqlText = "" & documentId & ""
        creditTotal = CDbl(_command.ExecuteScalar(_sqlText))
        _sqlText = "" & documentId & ""
        balance = CDbl(_command.ExecuteScalar(_sqlText))
        ' The three values are written as text with InvariantCulture, so the decimal separator is
        ' always a dot. For example, 1234.5 becomes "1234.5" even where the current culture would
        ' write "1234,5", so the statement text does not change with the machine's culture.
        _sqlText = "" & debitTotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & creditTotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & balance.ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & documentId
        _command.ExecuteNonQuery(_sqlText)
        ' The item's amount is placed twice in this statement, both times in invariant form; for
        ' example, 80.25 becomes "80.25".
        _sqlText = "" & amount.ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & amount.ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & documentId
        _command.ExecuteNonQuery(_sqlText)
        _sqlText = "" & itemId & "" & rowNumber & "" & documentId
        ' lineId is found from itemId, rowNumber and documentId after the writes above. It picks
        ' the line that receives the summary at the end.
        Dim lineId As Integer = CInt(_command.ExecuteScalar(_sqlText))
        Dim summary As String = ""
        Dim ds As New DataSet
        _sqlText = "" & documentId & ""
        _command.FillDataSet(_sqlText, ds)
        ' The loop builds summary from every row of the first table. Row 0 starts it by assignment
        ' and each later row appends. A row whose tested column is 0 adds two column values, and
        ' any other row adds three. With no rows, summary keeps its initial value. If FillDataSet
        ' gives no table at all, Tables(0) throws.
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            If i <> 0 Then
                If ds.Tables(0).Rows(i)("") = 0 Then
                    summary = summary & "" & ds.Tables(0).Rows(i)("") & "" & ds.Tables(0).Rows(i)("") & ""
                Else
                    summary = summary & "" & ds.Tables(0).Rows(i)("") & "" & ds.Tables(0).Rows(i)("") & "" & ds.Tables(0).Rows(i)("") & ""
                End If
            Else
                If ds.Tables(0).Rows(i)("") = 0 Then
                    summary = ds.Tables(0).Rows(i)("") & "" & ds.Tables(0).Rows(i)("") & ""
                Else
                    summary = ds.Tables(0).Rows(i)("") & "" & ds.Tables(0).Rows(i)("") & "" & ds.Tables(0).Rows(i)("") & ""
                End If
            End If
        Next
        ' Each single quote in summary is doubled, so "it's" is sent as "it''s", the usual SQL way
        ' to keep a quote inside a quoted literal.
        _sqlText = "" & summary.Replace("'", "''") & "" & lineId
        _command.ExecuteNonQuery(_sqlText)
    End Sub

    ''' <summary>
    ''' Saves the whole form in order. First comes one stored-procedure call for the main record
    ''' built from the form's fields. Next, each qualifying DetailGridView row goes to SaveItemRow
    ''' or AddRowParameters, and SaveDetails gets the AmountLabel number. Last, each under its own
    ''' label test, come a statement plus SaveHeader and a statement plus SaveDetail. Every step
    ''' runs on the shared _command, one after another.
    ''' </summary>
    Public Sub SaveAllRecords()
        _command.SetCommand("", CommandKind.StoredProcedure)
        ' The same QuantityTextBox text is sent twice: here as a number through Val (" 42 " gives
        ' 42) and next as text.
        _command.AddParameter("", SqlDataType.int, Val(QuantityTextBox.Text), ParamDirection.Input, True)
        ' AppSettings.CodeMode decides the code text. It is either BranchLookup's column value
        ' followed directly by the trimmed QuantityTextBox text, so branch value B1 and quantity "
        ' 42 " give "B142", or the trimmed text alone, "42".
        If AppSettings.CodeMode = "" Then
            _command.AddParameter("", SqlDataType.varchar, BranchLookup.GetColumnValue("") & Trim(QuantityTextBox.Text), ParamDirection.Input, True)
        Else
            _command.AddParameter("", SqlDataType.varchar, Trim(QuantityTextBox.Text), ParamDirection.Input, True)
        End If
        _command.AddParameter("", SqlDataType.DateTime, Format(DueDateEdit.EditValue, AppSettings.DateFormat), ParamDirection.Input, True)
        ' Val turns the category's EditValue into a Double, which is handed to a text parameter.
        _command.AddParameter("", SqlDataType.varchar, Val(CategoryLookUp.EditValue), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, CategoryLookUp.GetColumnValue(""), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, Val(CustomerEdit.EditValue), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, Val(CategoryEdit.EditValue), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, Val(PeriodLookUp.EditValue), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, Val(CustomerLookUp.EditValue), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, Trim(CurrencyLookup.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, Trim(CodeEdit.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, Trim(LinkBox.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(PriceTextBox2.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(DiscountTextBox.Text), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Both branches add exactly one text parameter, so the parameter count stays the same
        ' under either CodeMode.
        If AppSettings.CodeMode = "" Then
            _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        Else
            _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        End If
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(TaxTextBox.Text), ParamDirection.Input, True)
        ' These three float parameters come from fixed row handles of DetailGridView2, in the
        ' order 1, 0, 3. Val turns a non-numeric cell into 0.
        _command.AddParameter("", SqlDataType.float, Val(DetailGridView2.GetRowCellValue(1, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(DetailGridView2.GetRowCellValue(0, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.float, Val(DetailGridView2.GetRowCellValue(3, "")), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, Val(ContractEdit.EditValue), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, Val(BranchLookup.EditValue), ParamDirection.Input, True)
        _command.AddParameter("", SqlDataType.int, Val(TotalLabel.Text), ParamDirection.Input, True)
        ' Execute runs the main-record call before the grid loop, so every grid row below is saved
        ' after it.
        _command.Execute()
        ' The category is read inside the loop for each row and decides which test a row must
        ' pass; rows that fail are skipped. For a row that passes, a zero in its checked cell
        ' sends it to SaveItemRow with the TotalLabel number, and any other value sends it to
        ' AddRowParameters.
        For i As Integer = 0 To DetailGridView.RowCount - 1
            Dim category As Object = CategoryLookUp.GetColumnValue("")
            If category = "" Then
                ' Here a row qualifies only when Val of its AppSettings.AmountColumn cell is above
                ' 0, so a negative, zero or non-numeric amount is skipped.
                If Val(DetailGridView.GetRowCellValue(i, AppSettings.AmountColumn)) > 0 Then
                    If DetailGridView.GetRowCellValue(i, "") = 0 Then
                        ' CInt needs TotalLabel.Text to hold a number. Unlike Val, it throws on
                        ' non-numeric text instead of giving 0, and it rounds "12.5" to 12.
                        SaveItemRow(i, CInt(TotalLabel.Text))
                    Else
                        AddRowParameters(i)
                    End If
                End If
            ElseIf category = "" OrElse category = "" Then
                ' AppSettings.ValueColumn picks between two tests on the same column: a text test
                ' on its trimmed content, or Val above 0. A cell holding "abc" can pass the text
                ' test but never the numeric one, since Val("abc") is 0.
                If AppSettings.ValueColumn = "" Then
                    If Trim(CStr(DetailGridView.GetRowCellValue(i, AppSettings.ValueColumn))) <> "" Then
                        If DetailGridView.GetRowCellValue(i, "") = 0 Then
                            SaveItemRow(i, CInt(TotalLabel.Text))
                        Else
                            AddRowParameters(i)
                        End If
                    End If
                ElseIf Val(DetailGridView.GetRowCellValue(i, AppSettings.ValueColumn)) > 0 Then
                    If DetailGridView.GetRowCellValue(i, "") = 0 Then
                        SaveItemRow(i, CInt(TotalLabel.Text))
                    Else
                        AddRowParameters(i)
                    End If
                End If
            End If
        Next
        ' SaveDetails runs after every grid row, with AmountLabel read through Val and then CInt.
        ' "12.5" gives 12 and "13.5" gives 14 by rounding half to even, and a blank label gives 0.
        SaveDetails(CInt(Val(AmountLabel.Text)))
        ' The ActionCaption and SecondResultLabel tests are independent, so neither, one or both
        ' of SaveHeader and SaveDetail may run, with SaveHeader first. Each one is preceded by its
        ' own statement keyed by the AmountLabel number.
        If Trim(ActionCaption.Text) = "" Then
            _sqlText = "" & Val(AmountLabel.Text) & ""
            _command.ExecuteNonQuery(_sqlText)
            SaveHeader()
        End If
        If Trim(SecondResultLabel.Text) = "" Then
            _sqlText = "" & Val(AmountLabel.Text) & ""
            _command.ExecuteNonQuery(_sqlText)
            SaveDetail()
        End If
    End Sub

End Class

Partial Public Class EntryForm8
    Inherits Form

    ''' <summary>
    ''' Shared data-access object. Each save step builds one command on it in a fixed order:
    ''' CreateCommand, then AddParameter calls, then Execute. A new CreateCommand therefore starts
    ''' only after the previous command has run.
    ''' </summary>
    Private _db As New DataAccess3

    ''' <summary>
    ''' Read only at the end of SaveEntry, where Val turns its text into the total written by the
    ''' final update statement.
    ''' </summary>
    Friend TotalLabel As Label
    Friend ItemCountLabel As Label

    ''' <summary>
    ''' Saves one whole entry in a fixed order: it looks up the entry id, derives the document
    ''' number and code, and picks category-specific rates. It then inserts the header row and shows
    ''' a confirmation. Next it resolves the new record id, inserts every grid row, resets the
    ''' running amounts, and runs the five-argument SaveEntry overload. It optionally writes payment
    ''' entries and finally writes the accumulated amounts back. The amounts must be zeroed before
    ''' SavePayments, because SavePayments fills _amountThree to _amountFive and the closing update
    ''' reads them.
    ''' </summary>
    Public Sub SaveEntry()
        Dim entryId As Integer = 0
        ' The query text joins _nameFilter and the company id into the stored SQL; the scalar it
        ' returns is converted with CInt into the entry id used for @dn1.
        _sqlText = "[entry id query 1]" & _nameFilter & "[entry id query 2]" & CStr(AppSettings.CompanyId)
        entryId = CInt(_db.ExecuteScalar(_sqlText))
        ' documentNumber feeds GetItemQuantity, CountRecords, @dn45 and the overload, so it ties
        ' the header, rows and payments together.
        Dim documentNumber As Integer = GetNextNumber("[number key]")
        Dim prefix As String = GetStringValue("[prefix key]")
        ' The document code is the prefix text followed by the quantity. For example, prefix "AB"
        ' with quantity 12 gives "AB12", which is sent as @dn6 and shown in the saved message.
        Dim itemQuantity As Integer = GetItemQuantity(documentNumber)
        Dim documentCode As String = prefix & CStr(itemQuantity)
        ' The category is read from the first table of ResultDataSet at the combo's SelectedIndex,
        ' so the table rows must be in the same order as the combo items. With no selection,
        ' SelectedIndex is -1 and Rows(-1) throws. The result is an Object, so the comparisons
        ' below are late-bound.
        Dim categoryType As Object = ResultDataSet.Tables(0).Rows(CategoryComboBox.SelectedIndex)("[category column]")
        ' All eight rate/value pairs start at 0, so a category matching none of the branches below
        ' sends zeros for @dn16 to @dn23.
        Dim typeARate As Double = 0
        Dim typeAValue As Double = 0
        Dim typeBRate As Double = 0
        Dim typeBValue As Double = 0
        Dim typeAExtraRate As Double = 0
        Dim typeAExtraValue As Double = 0
        Dim typeBExtraRate As Double = 0
        Dim typeBExtraValue As Double = 0

        ' The first and third categories fill the B-side values and the second and fourth fill the
        ' A-side values. Each side takes its rate from DetailsTextBox18, its value from
        ' DetailsTextBox17, its extra rate from DepthTextBox and its extra value from
        ' DetailsTextBox15. Rates go through Format and back through CDbl, so the format string
        ' sets their rounding; for instance, a "0.00" pattern would turn 1.236 into "1.24" and
        ' then 1.24. Empty or non-numeric text makes CDbl throw.
        If categoryType = "Bảo hiểm" Then
            typeARate = 0
            typeAValue = 0
            typeBRate = CDbl(Format(CDbl(DetailsTextBox18.Text), "[format 1]"))
            typeBValue = CDbl(DetailsTextBox17.Text)
            typeAExtraRate = 0
            typeAExtraValue = 0
            typeBExtraRate = CDbl(Format(CDbl(DepthTextBox.Text), "[format 2]"))
            typeBExtraValue = CDbl(DetailsTextBox15.Text)
        ElseIf categoryType = "Kinh doanh" Then
            typeARate = CDbl(Format(CDbl(DetailsTextBox18.Text), "[format 3]"))
            typeAValue = CDbl(DetailsTextBox17.Text)
            typeBRate = 0
            typeBValue = 0
            typeAExtraRate = CDbl(Format(CDbl(DepthTextBox.Text), "[format 4]"))
            typeAExtraValue = CDbl(DetailsTextBox15.Text)
            typeBExtraRate = 0
            typeBExtraValue = 0
        ElseIf categoryType = "[category 3]" Then
            typeARate = 0
            typeAValue = 0
            typeBRate = CDbl(Format(CDbl(DetailsTextBox18.Text), "[format 1]"))
            typeBValue = CDbl(DetailsTextBox17.Text)
            typeAExtraRate = 0
            typeAExtraValue = 0
            typeBExtraRate = CDbl(Format(CDbl(DepthTextBox.Text), "[format 2]"))
            typeBExtraValue = CDbl(DetailsTextBox15.Text)
        ElseIf categoryType = "[category 4]" Then
            typeARate = CDbl(Format(CDbl(DetailsTextBox18.Text), "[format 1]"))
            typeAValue = CDbl(DetailsTextBox17.Text)
            typeBRate = 0
            typeBValue = 0
            typeAExtraRate = CDbl(Format(CDbl(DepthTextBox.Text), "[format 3]"))
            typeAExtraValue = CDbl(DetailsTextBox15.Text)
            typeBExtraRate = 0
            typeBExtraValue = 0
        ElseIf categoryType = "Lãnh Đạo" OrElse categoryType = "Liên Tỉnh" Then
            typeARate = 0
            typeAValue = 0
            typeBRate = 0
            typeBValue = 0
            typeAExtraRate = 0
            typeAExtraValue = 0
            typeBExtraRate = 0
            typeBExtraValue = 0
        End If

        ' The B-side pair and its extra pair go to @dn16 to @dn19, and the A-side ones to @dn20 to
        ' @dn23. The other arguments come straight from form controls, AppSettings or literal
        ' constants.
        _db.CreateCommand("Insert_tbf_PhieuDeNghi", CommandKind.StoredProcedure)
        _db.AddParameter("@dn1", SqlDataType.int, entryId, ParamDirection.Input, True)
        _db.AddParameter("@dn2", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@dn3", SqlDataType.varchar, "[value 1]", ParamDirection.Input, True)
        _db.AddParameter("@dn4", SqlDataType.varchar, "[prefix key]", ParamDirection.Input, True)
        _db.AddParameter("@dn5", SqlDataType.int, itemQuantity, ParamDirection.Input, True)
        _db.AddParameter("@dn6", SqlDataType.varchar, documentCode, ParamDirection.Input, True)
        ' The date is formatted to text with AppSettings.DateFormat even though the parameter is
        ' typed DateTime, so the database has to accept that text format. The same applies to
        ' @dn11, @dn13 and @dn74.
        _db.AddParameter("@dn7", SqlDataType.DateTime, Format(DateToPicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        ' Label texts are passed as int parameters without conversion, so CodeLabel and CountLabel
        ' must hold integer text when saving.
        _db.AddParameter("@dn8", SqlDataType.int, CodeLabel.Text, ParamDirection.Input, True)
        _db.AddParameter("@dn9", SqlDataType.int, CountLabel.Text, ParamDirection.Input, True)
        _db.AddParameter("@dn10", SqlDataType.varchar, Trim(NameTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn11", SqlDataType.DateTime, Format(DateFromPicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _db.AddParameter("@dn12", SqlDataType.float, CDbl(HeaderEndBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn13", SqlDataType.DateTime, Format(StartDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        ' The category id is taken from SelectedValue, while the category text above came from the
        ' row at SelectedIndex; both refer to the same combo selection.
        _db.AddParameter("@dn14", SqlDataType.int, CategoryComboBox.SelectedValue, ParamDirection.Input, True)
        _db.AddParameter("@dn15", SqlDataType.float, CDbl(DetailsTextBox13.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn16", SqlDataType.float, typeBRate, ParamDirection.Input, True)
        _db.AddParameter("@dn17", SqlDataType.float, typeBValue, ParamDirection.Input, True)
        _db.AddParameter("@dn18", SqlDataType.float, typeBExtraRate, ParamDirection.Input, True)
        _db.AddParameter("@dn19", SqlDataType.float, typeBExtraValue, ParamDirection.Input, True)
        _db.AddParameter("@dn20", SqlDataType.float, typeARate, ParamDirection.Input, True)
        _db.AddParameter("@dn21", SqlDataType.float, typeAValue, ParamDirection.Input, True)
        _db.AddParameter("@dn22", SqlDataType.float, typeAExtraRate, ParamDirection.Input, True)
        _db.AddParameter("@dn23", SqlDataType.float, typeAExtraValue, ParamDirection.Input, True)
        _db.AddParameter("@dn24", SqlDataType.float, CDbl(BankTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn25", SqlDataType.float, CDbl(DetailsTextBox19.Text), ParamDirection.Input, True)
        ' CDbl parses the label text and the Double goes into an int-typed parameter; the same
        ' happens for @dn27 on the next line.
        _db.AddParameter("@dn26", SqlDataType.int, CDbl(AmountLabel.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn27", SqlDataType.int, CDbl(ItemCountLabel.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn28", SqlDataType.float, CDbl(DetailsTextBox10.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn29", SqlDataType.float, CDbl(CountryTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn30", SqlDataType.float, CDbl(DetailsTextBox7.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn31", SqlDataType.float, CDbl(DetailsTextBox9.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn32", SqlDataType.float, CDbl(DetailsTextBox11.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn33", SqlDataType.float, CDbl(DetailsTextBox4.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn34", SqlDataType.float, CDbl(CityTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn35", SqlDataType.float, CDbl(ContactTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn36", SqlDataType.float, CDbl(DetailsTextBox3.Text), ParamDirection.Input, True)
        ' AmountTextBox supplies both @dn37 and @dn38, just as DetailsTextBox19 supplies both
        ' @dn25 and @dn39.
        _db.AddParameter("@dn37", SqlDataType.float, CDbl(AmountTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn38", SqlDataType.float, CDbl(AmountTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn39", SqlDataType.float, CDbl(DetailsTextBox19.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn40", SqlDataType.float, "[value 2]", ParamDirection.Input, True)
        _db.AddParameter("@dn41", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@dn42", SqlDataType.varchar, CodeTextBox2.Text, ParamDirection.Input, True)
        _db.AddParameter("@dn43", SqlDataType.varchar, Trim(ReferenceTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn44", SqlDataType.varchar, "[value 3]", ParamDirection.Input, True)
        _db.AddParameter("@dn45", SqlDataType.int, documentNumber, ParamDirection.Input, True)
        _db.AddParameter("@dn46", SqlDataType.varchar, Trim(CodeTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn47", SqlDataType.float, "[value 4]", ParamDirection.Input, True)
        _db.AddParameter("@dn48", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@dn49", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn50", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn51", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn52", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn53", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn54", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn55", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn56", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn57", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn58", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn59", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn60", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn61", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn62", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn63", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn64", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn65", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn66", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn67", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn68", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn69", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn70", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn71", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@dn72", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn73", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The creation timestamp is Date.Now formatted with the configured date format plus a time
        ' pattern.
        _db.AddParameter("@dn74", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateFormat & "[time format 1]"), ParamDirection.Input, True)
        _db.AddParameter("@dn75", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _db.AddParameter("@dn76", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        ' The same textbox as @dn15 is read here with Val, which stops at the first non-numeric
        ' character; for example "12abc" gives 12. CDbl at @dn15 would already have thrown on that
        ' text, so this line only sees text CDbl accepted.
        _db.AddParameter("@dn77", SqlDataType.float, Val(DetailsTextBox13.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn78", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn79", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn80", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn81", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn82", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn83", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn84", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn85", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn86", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn87", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn88", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn89", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn90", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn91", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@dn92", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        ' The header row is written before the confirmation box. Rows and payments are saved after
        ' the user has already seen the document code.
        _db.Execute()
        MsgBox("[saved message 1]" & documentCode & "[saved message 2]", MsgBoxStyle.Information)
        ' The record id returned for the document number becomes the parent key passed to
        ' SaveItemRow, the overload and SavePayments.
        Dim recordId As Integer = CountRecords(documentNumber)
        ' One stored-procedure call per grid row, in grid order; an empty grid inserts no rows.
        For rowIndex As Integer = 0 To ResultsGrid.Rows.Count - 1
            SaveItemRow(recordId, rowIndex)
        Next
        ' These running amounts are zeroed before the overload and the payment step, which may
        ' fill them; the closing update reads _amountOne to _amountFive.
        _amountOne = 0
        _amountTwo = 0
        _amountThree = 0
        _amountFour = 0
        _amountFive = 0
        _amountSeven = 0
        _amountSix = 0
        SaveEntry(_nameFilter, _codeFilter, documentNumber, documentCode, recordId)
        ' Payment entries are written only in the matching payment mode. In any other mode the
        ' amounts keep whatever the overload left.
        If AppSettings.PaymentMode = "[payment mode]" Then
            SavePayments("[payment kind]", recordId)
        End If
        ' The update text joins the five running amounts and the total. Val gives 0 for empty
        ' label text, and the outer Val leaves that number unchanged.
        _sqlText = "[update totals 1]" & _amountOne & "[update totals 2]" & _amountTwo & "[update totals 3]" & _amountThree & "[update totals 4]" & _amountFour & "[update totals 5]" & _amountFive & "[update totals 6]" & Val(Val(TotalLabel.Text))
        _db.ExecuteNonQuery(_sqlText)
    End Sub

    Public Sub SaveItemRow(ByVal recordId As Integer, ByVal rowIndex As Integer)
        _db.CreateCommand("Insert_tbf_PhieuDeNghi_SubReload", CommandKind.StoredProcedure)
        _db.AddParameter("@dn93", SqlDataType.int, recordId, ParamDirection.Input, True)
        _db.AddParameter("@dn94", SqlDataType.int, ResultsGrid.Rows(rowIndex).Cells("Column1").Value, ParamDirection.Input, True)
        _db.AddParameter("@dn47", SqlDataType.float, ResultsGrid.Rows(rowIndex).Cells("Column2").Value, ParamDirection.Input, True)
        _db.AddParameter("@dn95", SqlDataType.varchar, ResultsGrid.Rows(rowIndex).Cells("Column3").Value, ParamDirection.Input, True)
        _db.AddParameter("@dn96", SqlDataType.float, ResultsGrid.Rows(rowIndex).Cells("Column4").Value, ParamDirection.Input, True)
        _db.AddParameter("@dn97", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn98", SqlDataType.float, ResultsGrid.Rows(rowIndex).Cells("Column5").Value, ParamDirection.Input, True)
        _db.AddParameter("@dn99", SqlDataType.float, ResultsGrid.Rows(rowIndex).Cells("Column6").Value, ParamDirection.Input, True)
        _db.AddParameter("@dn100", SqlDataType.float, ResultsGrid.Rows(rowIndex).Cells("Column7").Value, ParamDirection.Input, True)
        _db.AddParameter("@dn101", SqlDataType.float, ResultsGrid.Rows(rowIndex).Cells("Column8").Value, ParamDirection.Input, True)
        _db.AddParameter("@dn102", SqlDataType.varchar, Trim(CStr(ResultsGrid.Rows(rowIndex).Cells("Column9").Value)), ParamDirection.Input, True)
        _db.AddParameter("@dn103", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The image parameter is always sent as DBNull.Value, so no binary data is stored with a
        ' row.
        _db.AddParameter("@dn104", SqlDataType.img, DBNull.Value, ParamDirection.Input, True)
        _db.AddParameter("@dn105", SqlDataType.int, ResultsGrid.Rows(rowIndex).Cells("Column10").Value, ParamDirection.Input, True)
        _db.AddParameter("@dn106", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@dn107", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn108", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn109", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn110", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn111", SqlDataType.float, ResultsGrid.Rows(rowIndex).Cells("Column2").Value, ParamDirection.Input, True)
        _db.AddParameter("@dn112", SqlDataType.varchar, ResultsGrid.Rows(rowIndex).Cells("Column11").Value, ParamDirection.Input, True)
        ' Mode 1 reads Columns 12 to 20 from the row. Mode 2 sends the header's category id and
        ' zeros under a partly different set of parameter names.
        Select Case AppSettings.EntryMode
            Case "[entry mode 1]"
                _db.AddParameter("@dn113", SqlDataType.int, ResultsGrid.Rows(rowIndex).Cells("Column12").Value, ParamDirection.Input, True)
                _db.AddParameter("@dn114", SqlDataType.float, ResultsGrid.Rows(rowIndex).Cells("Column13").Value, ParamDirection.Input, True)
                _db.AddParameter("@dn115", SqlDataType.float, ResultsGrid.Rows(rowIndex).Cells("Column14").Value, ParamDirection.Input, True)
                _db.AddParameter("@dn116", SqlDataType.float, ResultsGrid.Rows(rowIndex).Cells("Column15").Value, ParamDirection.Input, True)
                _db.AddParameter("@dn19", SqlDataType.float, ResultsGrid.Rows(rowIndex).Cells("Column16").Value, ParamDirection.Input, True)
                _db.AddParameter("@dn117", SqlDataType.float, ResultsGrid.Rows(rowIndex).Cells("Column17").Value, ParamDirection.Input, True)
                _db.AddParameter("@dn118", SqlDataType.float, ResultsGrid.Rows(rowIndex).Cells("Column18").Value, ParamDirection.Input, True)
                _db.AddParameter("@dn119", SqlDataType.float, ResultsGrid.Rows(rowIndex).Cells("Column19").Value, ParamDirection.Input, True)
                _db.AddParameter("@dn120", SqlDataType.float, ResultsGrid.Rows(rowIndex).Cells("Column20").Value, ParamDirection.Input, True)
            Case "[entry mode 2]"
                _db.AddParameter("@dn113", SqlDataType.int, CategoryComboBox.SelectedValue, ParamDirection.Input, True)
                _db.AddParameter("@dn121", SqlDataType.float, 0, ParamDirection.Input, True)
                _db.AddParameter("@dn122", SqlDataType.float, 0, ParamDirection.Input, True)
                _db.AddParameter("@dn116", SqlDataType.float, 0, ParamDirection.Input, True)
                _db.AddParameter("@dn123", SqlDataType.float, 0, ParamDirection.Input, True)
                _db.AddParameter("@dn124", SqlDataType.float, 0, ParamDirection.Input, True)
                _db.AddParameter("@dn21", SqlDataType.float, 0, ParamDirection.Input, True)
                _db.AddParameter("@dn125", SqlDataType.float, 0, ParamDirection.Input, True)
                _db.AddParameter("@dn126", SqlDataType.float, 0, ParamDirection.Input, True)
        End Select
        _db.AddParameter("@dn127", SqlDataType.float, 0, ParamDirection.Input, True)
        ' Val reads the leading number of the cell text, so a blank cell gives 0.
        _db.AddParameter("@dn128", SqlDataType.float, Val(ResultsGrid.Rows(rowIndex).Cells("Column21").Value), ParamDirection.Input, True)
        _db.AddParameter("@dn129", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.Execute()

        ' The positive check compares the cell value late-bound. When it passes, the statement is
        ' built from the Val of Column23 and the raw Column24 value, and runs after that row's
        ' insert.
        If ResultsGrid.Rows(rowIndex).Cells("Column22").Value > 0 Then
            _sqlText = "[row update 1]" & Val(ResultsGrid.Rows(rowIndex).Cells("Column23").Value) & "[row update 2]" & ResultsGrid.Rows(rowIndex).Cells("Column24").Value
            _db.ExecuteNonQuery(_sqlText)
        End If
    End Sub

    ''' <summary>
    ''' Only the first payment kind does anything; the unit text in ResultsLabel1 chooses the
    ''' account codes. Each branch writes an audit entry only when its amount is above zero, with
    ''' equal debit and credit. It then stores a scalar query result in _amountThree, _amountFour or
    ''' _amountFive for SaveEntry's final update. The amounts come straight from DetailsTextBox17
    ''' and DetailsTextBox15, not from the category-based values in SaveEntry.
    ''' </summary>
    Public Sub SavePayments(ByVal paymentKind As String, ByVal recordId As Integer)
        Select Case paymentKind
            Case "[payment kind 1]"
                Select Case ResultsLabel1.Text
                    Case "[unit 1]"
                        If CDbl(DetailsTextBox17.Text) > 0 Then
                            ' CountLabel text goes through CDbl and then CInt, which rounds halves
                            ' to even: "2.5" becomes 2 and "3.5" becomes 4.
                            InsertAuditEntry(recordId, CInt(CDbl(CountLabel.Text)), CInt(AppSettings.AccountCode3), CDbl(DetailsTextBox17.Text), CDbl(DetailsTextBox17.Text), "[description 3]")
                            _sqlText = "[payment query 1a]" & AppSettings.CompanyId & "[payment query 1b]" & _ageFrom & "[payment query 1c]" & AppSettings.UserName & "[payment query 1d]"
                            _amountThree = CInt(_db.ExecuteScalar(_sqlText))
                        End If
                    Case "[unit 2]"
                        If CDbl(DetailsTextBox17.Text) > 0 Then
                            ' The second unit posts DetailsTextBox17 to AccountCode1 and sets
                            ' _amountFour from its query.
                            InsertAuditEntry(recordId, CInt(CDbl(CountLabel.Text)), CInt(AppSettings.AccountCode1), CDbl(DetailsTextBox17.Text), CDbl(DetailsTextBox17.Text), "[description 1]")
                            _sqlText = "[payment query 2a]" & AppSettings.CompanyId & "[payment query 2b]" & _ageFrom & "[payment query 2c]" & AppSettings.UserName & "[payment query 2d]"
                            _amountFour = CInt(_db.ExecuteScalar(_sqlText))
                        End If
                        ' The extra posting to AccountCode2 needs both the matching ResultsLabel2
                        ' symbol and a positive DetailsTextBox15. It runs independently of the
                        ' posting above, so one save can produce two audit entries.
                        If ResultsLabel2.Text = "[unit symbol]" AndAlso CDbl(DetailsTextBox15.Text) > 0 Then
                            InsertAuditEntry(recordId, CInt(CDbl(CountLabel.Text)), CInt(AppSettings.AccountCode2), CDbl(DetailsTextBox15.Text), CDbl(DetailsTextBox15.Text), "[description 2]")
                            _sqlText = "[payment query 3a]" & AppSettings.CompanyId & "[payment query 3b]" & _ageFrom & "[payment query 3c]" & AppSettings.UserName & "[payment query 3d]"
                            _amountFive = CInt(_db.ExecuteScalar(_sqlText))
                        End If
                End Select
            ' This payment kind matches but adds nothing, so its amounts stay as they were.
            Case "[payment kind 2]"
        End Select
    End Sub

    Public Sub InsertAuditEntry(ByVal recordId As Integer, ByVal lineCount As Integer, ByVal accountId As Integer, ByVal debitAmount As Double, ByVal creditAmount As Double, ByVal description As String)
        Dim stockQuantity As Integer = GetStockQuantity(_ageFrom)
        _db.CreateCommand("Insert_tbf_PhieuDeNghi_Bao_Hiem", CommandKind.StoredProcedure)
        _db.AddParameter("@dn130", SqlDataType.DateTime, Format(DateToPicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _db.AddParameter("@dn131", SqlDataType.DateTime, Format(DateToPicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _db.AddParameter("@dn45", SqlDataType.int, _ageFrom, ParamDirection.Input, True)
        _db.AddParameter("@dn132", SqlDataType.int, stockQuantity, ParamDirection.Input, True)
        _db.AddParameter("@dn133", SqlDataType.int, recordId, ParamDirection.Input, True)
        _db.AddParameter("@dn134", SqlDataType.float, debitAmount, ParamDirection.Input, True)
        _db.AddParameter("@dn135", SqlDataType.int, lineCount, ParamDirection.Input, True)
        _db.AddParameter("@dn136", SqlDataType.float, creditAmount, ParamDirection.Input, True)
        _db.AddParameter("@dn137", SqlDataType.int, accountId, ParamDirection.Input, True)
        _db.AddParameter("@dn138", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn139", SqlDataType.varchar, description, ParamDirection.Input, True)
        _db.AddParameter("@dn140", SqlDataType.varchar, Trim(CodeTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@dn141", SqlDataType.varchar, stockQuantity, ParamDirection.Input, True)
        _db.AddParameter("@dn142", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn143", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@dn144", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _db.AddParameter("@dn145", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateFormat & "[time format 2]"), ParamDirection.Input, True)
        _db.AddParameter("@dn146", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        ' The text is built from the literal parts, the trimmed name and the DateFromPicker date
        ' in the configured format.
        _db.AddParameter("@dn147", SqlDataType.varchar, "Xe " & Trim(NameTextBox.Text) & " ngày " & Format(DateFromPicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _db.AddParameter("@dn148", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@dn76", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        _db.AddParameter("@dn149", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.Execute()
        MsgBox("Đã tạo thành công tạm chi và bổ sung chi phí Bảo Hiểm cho đơn " & description & " - Phòng bảo hiểm " & CStr(stockQuantity), MsgBoxStyle.Information)
    End Sub
End Class

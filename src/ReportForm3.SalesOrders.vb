Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class ReportForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These six ids are set to 0 in SaveSalesOrder before its posting steps and then written into
    ''' its final statement. In the shown code only SaveDetailLines assigns _entryId2 to _entryId4,
    ''' each from a scalar read just after an entry is posted. A field still at 0 in that final
    ''' statement means the shown code posted no entry for it during this save.
    ''' </summary>
    Private _entryId1 As Integer
    Private _entryId2 As Integer
    Private _entryId3 As Integer
    Private _entryId4 As Integer
    Private _entryId5 As Integer
    Private _entryId6 As Integer

    Friend DocumentDatePicker As System.Windows.Forms.DateTimePicker
    Friend ModeLabel As System.Windows.Forms.Label
    Friend GrossAmountTextBox As System.Windows.Forms.TextBox
    Friend PaidAmountTextBox As System.Windows.Forms.TextBox
    Friend TaxModeLabel As System.Windows.Forms.Label
    Friend TaxAmountTextBox As System.Windows.Forms.TextBox
    Friend ChargeTextBox As System.Windows.Forms.TextBox
    Friend StateTextBox As System.Windows.Forms.TextBox
    Friend CountryTextBox As System.Windows.Forms.TextBox
    Friend ReferenceTextBox As System.Windows.Forms.TextBox
    Friend AccountLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend PartyLookUp As DevExpress.XtraEditors.LookUpEdit
    Friend FreightTextBox As System.Windows.Forms.TextBox
    Friend BranchLabel As System.Windows.Forms.Label
    Friend PriceTextBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Saves the order with a stored procedure, reads the stored order's id back into _idLabel, and
    ''' then runs the follow-up steps with that id: the checked-row total, the detail rows, the
    ''' optional record insert and update, the ledger lines, and a final statement carrying the
    ''' entry ids. Each follow-up step reads _idLabel, so the read-back must come straight after
    ''' ExecuteCommand. The only early exit is the serial check; once the command has run, every
    ''' later step still runs.
    ''' </summary>
    Public Sub SaveSalesOrder()
        Dim periodText As String = ""
        ' Both period strings are built from the same fiscal year start and end. periodText goes
        ' into the id query below, and periodFilter is passed to InsertRecord and UpdateRecord.
        periodText = "" & Format(AppSettings.FiscalYearStart, "") & "" & Format(AppSettings.FiscalYearEnd, "") & ""
        Dim periodFilter As String = ""
        periodFilter = "" & Format(AppSettings.FiscalYearStart, "") & "" & Format(AppSettings.FiscalYearEnd, "") & ""

        Dim newId As Integer = 0
        _sqlText = "" & periodText & "" & AppSettings.CompanyId
        ' The new id is one more than the scalar. For example, a result of 41 gives newId = 42.
        ' CInt rounds any fractional result to the nearest whole number.
        newId = CInt(_database.ExecuteScalar(_sqlText) + 1)

        If AppSettings.CalculationMode <> "" Then
            ' This runs before the serial check and before any parameter is read, so any boxes it
            ' fills are the values that get saved.
            ComputeResultValue()
        End If

        If _typeComboBox.Text = "" Then
            ' SerialLabel may be filled from CountRecords here, and the check below tests it
            ' whichever way it was set.
            SerialLabel.Text = CStr(CountRecords(""))
        End If

        ' Val gives 0 for empty or non-numeric text. For example, "abc" gives 0 and stops the
        ' save, while "12" lets it go on. On this exit nothing has been written to the database
        ' yet.
        If Val(SerialLabel.Text) = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            _typeComboBox.Focus()
            Exit Sub
        End If

        ' Each of the three account strings is assigned on every path. A missing lookup value and
        ' an empty one both give the same defaults, so the parameters further down never receive
        ' Nothing from these variables.
        Dim accountCode, accountName, accountType As String
        If AccountLookUp.EditValue IsNot Nothing Then
            If AccountLookUp.EditValue.ToString() <> "" Then
                accountCode = CStr(AccountLookUp.GetColumnValue(""))
                accountName = CStr(AccountLookUp.GetColumnValue(""))
                accountType = ""
            Else
                accountCode = ""
                accountName = ""
                accountType = ""
            End If
        Else
            accountCode = ""
            accountName = ""
            accountType = ""
        End If

        ' The parameters follow in a fixed order. Adding, removing or moving one shifts every
        ' parameter after it, so any change here must keep the same count and order.
        _database.CreateCommand("", CommandKind.StoredProcedure)
        _database.AddParameter("", SqlDataType.int, newId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Val turns a non-numeric code into 0 instead of throwing, and the same holds for every
        ' Val below. For example, "7A" gives 7.
        _database.AddParameter("", SqlDataType.int, Val(CodeTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(ReferenceTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, _typeComboBox.Text, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(_nameTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, Val(PartyLookUp.EditValue), ParamDirection.Input, True)
        ' The dates are sent as text formatted with AppSettings.DateFormat, so that format must be
        ' one the database can read as a date.
        _database.AddParameter("", SqlDataType.DateTime, Format(DocumentDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(RateTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, Format(FromDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        ' SelectedValue is passed as it is. The row lookup on the next line needs SelectedIndex to
        ' be 0 or more, and the combo's items must be in the same order as the first lookup
        ' table's rows. An index of -1 makes Rows(-1) throw before the command runs.
        _database.AddParameter("", SqlDataType.int, CategoryComboBox.SelectedValue, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, Val(SerialLabel.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(WidthTextBox.Text), ParamDirection.Input, True)

        Dim categoryKind As Object = _lookupData.Tables(0).Rows(CategoryComboBox.SelectedIndex)("")
        ' Each branch adds exactly eight float parameters, so the parameters after this block keep
        ' the same positions whichever branch runs. The branch chosen decides which four of those
        ' slots carry the gross, paid, note and tax amounts; the other slots get 0.
        If categoryKind = "" Then
            _database.AddParameter("", SqlDataType.float, Val(GrossAmountTextBox.Text), ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, Val(PaidAmountTextBox.Text), ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, Val(NoteTextBox.Text), ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, Val(TaxAmountTextBox.Text), ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        ElseIf categoryKind = "" Then
            _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, Val(GrossAmountTextBox.Text), ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, Val(PaidAmountTextBox.Text), ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, Val(NoteTextBox.Text), ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, Val(TaxAmountTextBox.Text), ParamDirection.Input, True)
        ElseIf categoryKind = "" Then
            _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
            _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        End If

        ' From here on the list is the same for every category. It holds the charges, then audit
        ' values and empty placeholders, then the account strings, the address boxes and the
        ' amount boxes.
        _database.AddParameter("", SqlDataType.float, Val(DiscountTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(FreightTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(ChargeTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(SectionTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(GradeTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(VolumeTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The machine name, the current time in DateFormat, and the user name record where and
        ' when the save was made.
        _database.AddParameter("", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, Now.ToString(AppSettings.DateFormat & ""), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' DBNull.Value sends a database NULL for these date slots, not a blank string or a default
        ' date.
        _database.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' These three values come from the account lookup block above.
        _database.AddParameter("", SqlDataType.varchar, accountCode, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, accountName, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, accountType, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(CityTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(StateTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(AddressTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(CountryTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(PhoneTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(TotalTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(ContactTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        ' The company id from settings, together with the label values that follow, ties the order
        ' to the current company and the record shown on the form.
        _database.AddParameter("", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, Val(ReportLabel.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, Val(BranchLabel.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(DepartmentTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(ApproverTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(CommentTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(RequesterTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(LocationTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(PriceTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(ReasonTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(NumberTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(QuantityTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(ReviewTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(ReviewTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(UnitTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(HeightTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(WeightTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(DepthTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(LevelTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, Val(ShiftTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Every follow-up step below depends on this insert having succeeded. If it throws,
        ' _idLabel keeps its old value and nothing after this runs.
        _database.ExecuteCommand()

        _sqlText = "" & AppSettings.UserName & "" & AppSettings.CompanyId
        ' The new order's id is read back by user name and company, not taken from newId. Every
        ' call below uses this _idLabel value.
        _idLabel.Text = CStr(_database.ExecuteScalar(_sqlText))

        ' This sums the amount column of rows whose check cell is True. For example, a row of 100
        ' that is checked, 50 that is not, and 25 that is checked give 125. RowCount covers only
        ' rows the view shows, so filtered-out rows are left out. Val turns a non-numeric amount
        ' into 0.
        Dim selectedTotal As Double = 0
        For i As Integer = 0 To DetailGridView.RowCount - 1
            If DetailGridView.GetRowCellValue(i, "") = True Then
                selectedTotal += Val(DetailGridView.GetRowCellValue(i, ""))
            End If
        Next

        _sqlText = "" & selectedTotal & "" & Val(_idLabel.Text)
        ' The checked-row total is written for the order id that was just read back.
        _database.ExecuteNonQuery(_sqlText)

        ' Detail rows are saved before the entry ids are reset and before the posting steps run.
        SaveDetailRows(CInt(Val(_idLabel.Text)))

        ' The ids are cleared here, after the detail rows are saved, so the final statement cannot
        ' pick up values from an earlier save. The ones set in SaveDetailLines hold only this
        ' save's values.
        _entryId1 = 0
        _entryId2 = 0
        _entryId3 = 0
        _entryId4 = 0
        _entryId6 = 0
        _entryId5 = 0

        _sqlText = "" & Val(PartyLookUp.EditValue)
        ' The party's scalar is shown in VolumeLabel, and the check below uses its trimmed text.
        VolumeLabel.Text = CStr(_database.ExecuteScalar(_sqlText))

        If Trim(VolumeLabel.Text) = "" Then
            ' InsertRecord runs only when that scalar comes back blank after Trim.
            InsertRecord(CInt(Val(_idLabel.Text)), CInt(Val(SerialLabel.Text)), Trim(ReferenceTextBox.Text), periodFilter)
        End If

        ' UpdateRecord runs only when the review amount is positive. For example, "0" or "" skips
        ' it, and "15" runs it.
        If Val(ReviewTextBox.Text) > 0 Then
            UpdateRecord(CInt(Val(_idLabel.Text)), Trim(ReferenceTextBox.Text), periodFilter)
        End If

        If _typeComboBox.Text = "" Then
            ' Ledger lines are posted last, so they use the order id and the entry ids that were
            ' just reset.
            SaveDetailLines("", CInt(Val(_idLabel.Text)))
        End If

        ' The order id and the entry ids gathered during this save are written in one statement
        ' after all the posting steps.
        _sqlText = "" & _entryId6 & "" & _entryId1 & "" & _entryId2 & "" & _entryId3 & "" & _entryId4 & "" & Val(_idLabel.Text)
        _database.ExecuteNonQuery(_sqlText)

    End Sub

    ''' <summary>
    ''' This picks a posting set first by lineType, then by ModeLabel. Each posting runs only when
    ''' its amount is above zero. It calls InsertDetailRecord, then stores a scalar read by company,
    ''' _currentId and user name in an entry id field. The paid amount goes to the credit account in
    ''' one set and to the cash account in the other.
    ''' </summary>
    Public Sub SaveDetailLines(ByVal lineType As String, ByVal orderId As Integer)

        Select Case lineType
            Case ""
                Select Case ModeLabel.Text
                    Case ""
                        ' The paid amount is passed as both the debit and the credit value. For
                        ' example, "250.5" posts 250.5, while an empty box gives 0 and posts
                        ' nothing.
                        If Val(PaidAmountTextBox.Text) > 0 Then
                            InsertDetailRecord(orderId, CInt(AppSettings.CreditAccountId), CInt(Val(PartyLookUp.EditValue)), Val(PaidAmountTextBox.Text), Val(PaidAmountTextBox.Text), "")
                            _sqlText = "" & AppSettings.CompanyId & "" & _currentId & "" & AppSettings.UserName & ""
                            ' This scalar is read right after the insert, so it reflects the entry
                            ' just posted, and SaveSalesOrder later writes it into its final
                            ' statement.
                            _entryId2 = CInt(_database.ExecuteScalar(_sqlText))
                        End If
                    Case ""
                        If Val(PaidAmountTextBox.Text) > 0 Then
                            InsertDetailRecord(orderId, CInt(AppSettings.CashAccountId), CInt(Val(PartyLookUp.EditValue)), Val(PaidAmountTextBox.Text), Val(PaidAmountTextBox.Text), "")
                            _sqlText = "" & AppSettings.CompanyId & "" & _currentId & "" & AppSettings.UserName & ""
                            _entryId3 = CInt(_database.ExecuteScalar(_sqlText))
                        End If
                        ' The tax line posts only when the tax mode label matches and the tax
                        ' amount is positive, and it is checked on its own after the paid line.
                        ' This set can therefore post zero, one or two entries.
                        If TaxModeLabel.Text = "" AndAlso Val(TaxAmountTextBox.Text) > 0 Then
                            InsertDetailRecord(orderId, CInt(AppSettings.TaxAccountId), CInt(Val(PartyLookUp.EditValue)), Val(TaxAmountTextBox.Text), Val(TaxAmountTextBox.Text), "")
                            _sqlText = "" & AppSettings.CompanyId & "" & _currentId & "" & AppSettings.UserName & ""
                            _entryId4 = CInt(_database.ExecuteScalar(_sqlText))
                        End If
                End Select
            Case ""
        End Select

    End Sub

    ''' <summary>
    ''' This posts one ledger entry with a stored procedure, dated from DocumentDatePicker and
    ''' numbered with the CountMatchingRows value for _currentId. After the command runs it shows a
    ''' message box, so SaveDetailLines shows one message for each entry it posts.
    ''' </summary>
    Public Sub InsertDetailRecord(ByVal orderId As Integer, ByVal accountId As Integer, ByVal partyId As Integer, ByVal debitAmount As Double, ByVal creditAmount As Double, ByVal entryType As String)
        ' The number is taken before the insert and sent twice below, once as an int and once as
        ' text. The same value goes into the confirmation message.
        Dim lineNumber As Integer = CountMatchingRows(_currentId)

        _database.CreateCommand("", CommandKind.StoredProcedure)
        ' The document date fills both date slots, formatted with DateFormat.
        _database.AddParameter("", SqlDataType.DateTime, Format(DocumentDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, Format(DocumentDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, _currentId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, lineNumber, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, orderId, ParamDirection.Input, True)
        ' The debit and credit amounts sit in separate slots, with the account id between them, so
        ' their order must match the procedure.
        _database.AddParameter("", SqlDataType.float, debitAmount, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, accountId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, creditAmount, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, partyId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.float, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, entryType, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, Trim(ContactTextBox.Text), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, lineNumber, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, 0, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.DateTime, Now.ToString(AppSettings.DateFormat & ""), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        ' The description is the trimmed reference followed by the document date in
        ' ShortDateFormat, so entries from one order share the same text.
        _database.AddParameter("", SqlDataType.varchar, "" & Trim(ReferenceTextBox.Text) & "" & Format(DocumentDatePicker.Value, AppSettings.ShortDateFormat), ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        _database.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        _database.ExecuteCommand()

        ' The message box is modal, so the save pauses here after each entry until the user closes
        ' it, and only then does the caller read the entry id scalar.
        MsgBox("" & entryType & "" & lineNumber, MsgBoxStyle.Information)
    End Sub
End Class

' Saves a receipt entry from the form's controls and sets the screen up for browsing, adding and
' editing entries. SaveCurrentRecord sends the header fields through one stored-procedure call and
' then one SQL statement. SaveRowDetails writes one detail call, or calls SaveItems, for each
' checked row of GridViewOne, and SendBatchCommands runs follow-up SQL text for the rows and the
' record. All database work goes through the shared _db object, either as PrepareCommand,
' AddParameter and ExecuteCommand in sequence, or as a string put in the shared _sqlText field and
' passed to ExecuteSql. InitializeScreen fills NoteBox, LookUpOne, LookUpTwo and _itemCount, which
' the save methods later read, and EnterNewMode and EnterEditMode unlock the input panel for an
' entry.
Imports System.Data.SqlClient
Imports Stimulsoft.Report

Partial Public Class EntryForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the parameter list for the header stored procedure from the form and runs it, then
    ''' sends a second statement carrying the CallID total of the checked GridViewOne rows. Numeric
    ''' text boxes go through Val, so blank or non-numeric text becomes 0 and text such as "12abc"
    ''' becomes 12; text fields are trimmed before sending.
    ''' </summary>
    Public Sub SaveCurrentRecord()
        Dim StrCntrctrIDs As String
        Dim StrCntrctrNames As String
        Dim StrCntrctrTINs As String

        ' Convert.ToString turns a Nothing edit value into an empty string, so an unselected
        ' LookUpOne sends three empty strings. When something is selected, the Id and Name columns
        ' of the selected row are used, and the third value is always the literal "N/A".
        If Convert.ToString(LookUpOne.EditValue) <> "" Then
            StrCntrctrIDs = CStr(LookUpOne.GetColumnValue("Id"))
            StrCntrctrNames = CStr(LookUpOne.GetColumnValue("Name"))
            StrCntrctrTINs = "N/A"
        Else
            StrCntrctrIDs = ""
            StrCntrctrNames = ""
            StrCntrctrTINs = ""
        End If

        ' The AddParameter calls that follow add to the command prepared here, which
        ' ExecuteCommand runs once the list is complete.
        _db.PrepareCommand("b2c4", CommandKind.StoredProcedure)
        ' Id and TypeId come from the focused row of GridViewTwo, so a row there must be focused
        ' when saving; the grid values are passed on without conversion.
        _db.AddParameter("@reid", SqlDataType.int, GridViewTwo.GetFocusedRowCellValue("Id"), ParamDirection.Input, True)
        _db.AddParameter("@rebz", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@retp", SqlDataType.int, Val(NameTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@recd", SqlDataType.varchar, Trim(DetailTextBox9.Text), ParamDirection.Input, True)
        _db.AddParameter("@regd", SqlDataType.varchar, ModeComboBox.Text, ParamDirection.Input, True)
        _db.AddParameter("@rect", SqlDataType.int, GridViewTwo.GetFocusedRowCellValue("TypeId"), ParamDirection.Input, True)
        _db.AddParameter("@reuz", SqlDataType.varchar, Trim(DetailTextBox8.Text), ParamDirection.Input, True)
        _db.AddParameter("@rebe", SqlDataType.int, Val(LookUpTwo.EditValue), ParamDirection.Input, True)
        ' Both dates are first formatted to text with AppSettings.DateFormat and then passed as
        ' DateTime parameters, so anything that format leaves out, such as the time of day, is not
        ' sent.
        _db.AddParameter("@redpt", SqlDataType.DateTime, Format(StartPicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        _db.AddParameter("@rear", SqlDataType.float, Val(NoteTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@rerdpt", SqlDataType.DateTime, Format(EndPicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        ' NoteBox.SelectedValue supplies this value, while the bank code below is taken from
        ' _bankData by NoteBox.SelectedIndex, so the rows of _bankData.Tables(0) are expected in
        ' the same order as the NoteBox items.
        _db.AddParameter("@ressnid", SqlDataType.int, NoteBox.SelectedValue, ParamDirection.Input, True)
        _db.AddParameter("@reinam", SqlDataType.float, Val(FieldTextBox31.Text), ParamDirection.Input, True)

        Dim BankCode As Object
        ' With nothing selected, SelectedIndex is -1 and the row lookup raises an exception, so an
        ' item in NoteBox must be selected before saving.
        BankCode = _bankData.Tables(0).Rows(NoteBox.SelectedIndex)("BankCode")
        ' The bank code decides which group of four parameters gets the four amount text boxes.
        ' For "1", RateTextBox, RegionTextBox, AmountTextBox and AmountToTextBox fill @rechna to
        ' @recdna and the other group is 0; for "2" they fill @recowsas to @receots; for "3" all
        ' eight are 0. Any other code adds none of the eight parameters.
        Select Case BankCode
            Case "1"
                _db.AddParameter("@rechna", SqlDataType.float, Val(RateTextBox.Text), ParamDirection.Input, True)
                _db.AddParameter("@recnna", SqlDataType.float, Val(RegionTextBox.Text), ParamDirection.Input, True)
                _db.AddParameter("@recgna", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
                _db.AddParameter("@recdna", SqlDataType.float, Val(AmountToTextBox.Text), ParamDirection.Input, True)
                _db.AddParameter("@recowsas", SqlDataType.float, 0, ParamDirection.Input, True)
                _db.AddParameter("@recasas", SqlDataType.float, 0, ParamDirection.Input, True)
                _db.AddParameter("@recteas", SqlDataType.float, 0, ParamDirection.Input, True)
                _db.AddParameter("@receots", SqlDataType.float, 0, ParamDirection.Input, True)

            Case "2"
                _db.AddParameter("@rechna", SqlDataType.float, 0, ParamDirection.Input, True)
                _db.AddParameter("@recnna", SqlDataType.float, 0, ParamDirection.Input, True)
                _db.AddParameter("@recgna", SqlDataType.float, 0, ParamDirection.Input, True)
                _db.AddParameter("@recdna", SqlDataType.float, 0, ParamDirection.Input, True)

                _db.AddParameter("@recowsas", SqlDataType.float, Val(RateTextBox.Text), ParamDirection.Input, True)
                _db.AddParameter("@recasas", SqlDataType.float, Val(RegionTextBox.Text), ParamDirection.Input, True)
                _db.AddParameter("@recteas", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
                _db.AddParameter("@receots", SqlDataType.float, Val(AmountToTextBox.Text), ParamDirection.Input, True)
            Case "3"
                _db.AddParameter("@rechna", SqlDataType.float, 0, ParamDirection.Input, True)
                _db.AddParameter("@recnna", SqlDataType.float, 0, ParamDirection.Input, True)
                _db.AddParameter("@recgna", SqlDataType.float, 0, ParamDirection.Input, True)
                _db.AddParameter("@recdna", SqlDataType.float, 0, ParamDirection.Input, True)

                _db.AddParameter("@recowsas", SqlDataType.float, 0, ParamDirection.Input, True)
                _db.AddParameter("@recasas", SqlDataType.float, 0, ParamDirection.Input, True)
                _db.AddParameter("@recteas", SqlDataType.float, 0, ParamDirection.Input, True)
                _db.AddParameter("@receots", SqlDataType.float, 0, ParamDirection.Input, True)

        End Select
        ' From here on the parameters are the same for every bank code.
        _db.AddParameter("@recvat", SqlDataType.float, Val(VatTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@recexcam", SqlDataType.float, Val(FieldTextBox11.Text), ParamDirection.Input, True)

        _db.AddParameter("@recfa", SqlDataType.float, Val(FareTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@reclta", SqlDataType.float, Val(FieldTextBox25.Text), ParamDirection.Input, True)
        _db.AddParameter("@reedt", SqlDataType.float, Val(FieldTextBox26.Text), ParamDirection.Input, True)

        _db.AddParameter("@reacnam", SqlDataType.varchar, Trim(FieldTextBox33.Text), ParamDirection.Input, True)
        ' The parameters with fixed empty strings, zeros and DBNull.Value always get those values
        ' from this screen; DBNull.Value sends a database NULL for the date parameters.
        _db.AddParameter("@expn", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@peyfn", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@peyln", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@peyton", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@ottn", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@setcbhclm", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@setbdtc", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@setbdinn", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@setbdquprpt", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _db.AddParameter("@setbdamot", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@setbdfn", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@setodot", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _db.AddParameter("@setbktvnd", SqlDataType.int, 0, ParamDirection.Input, True)
        _db.AddParameter("@setcdfn", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@setcqdt", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _db.AddParameter("@setcdqp", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@setcobpin", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _db.AddParameter("@setcvcmmt", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@setcrtre", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@setcsmark", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@setcddst", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' The three values chosen from LookUpOne at the top of the method are sent here.
        _db.AddParameter("@setcbbh", SqlDataType.varchar, StrCntrctrIDs, ParamDirection.Input, True)
        _db.AddParameter("@setcbbn", SqlDataType.varchar, StrCntrctrNames, ParamDirection.Input, True)
        _db.AddParameter("@setcbbtn", SqlDataType.varchar, StrCntrctrTINs, ParamDirection.Input, True)
        _db.AddParameter("@setcblc", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@resbrpt", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        _db.AddParameter("@recrn", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@resinvdt", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        ' The trimmed DetailTextBox fields are sent as text; DetailTextBox1 is the one
        ' ConfigureColumns builds from the code, start date and fare.
        _db.AddParameter("@retinamhb", SqlDataType.varchar, Trim(DetailTextBox2.Text), ParamDirection.Input, True)
        _db.AddParameter("@retdpcn", SqlDataType.varchar, Trim(DetailTextBox5.Text), ParamDirection.Input, True)
        _db.AddParameter("@retind", SqlDataType.varchar, Trim(DetailTextBox3.Text), ParamDirection.Input, True)
        _db.AddParameter("@rettaex", SqlDataType.varchar, Trim(DetailTextBox6.Text), ParamDirection.Input, True)
        _db.AddParameter("@retaell", SqlDataType.varchar, Trim(DetailTextBox4.Text), ParamDirection.Input, True)
        _db.AddParameter("@retanm", SqlDataType.varchar, Trim(DetailTextBox7.Text), ParamDirection.Input, True)
        _db.AddParameter("@retuncba", SqlDataType.varchar, Trim(DetailTextBox1.Text), ParamDirection.Input, True)

        _db.AddParameter("@rehrpt", SqlDataType.varchar, "", ParamDirection.Input, True)
        _db.AddParameter("@renhbm", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@reacs", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@recrs", SqlDataType.float, 0, ParamDirection.Input, True)
        ' The branch comes from application settings, not from the form, so every entry saved here
        ' carries the current branch.
        _db.AddParameter("@recst", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        ' The two label values are read with Val, so label text that does not start with a number
        ' sends 0.
        _db.AddParameter("@reidab", SqlDataType.int, Val(FieldLabel16.Text), ParamDirection.Input, True)
        _db.AddParameter("@raba", SqlDataType.int, Val(FieldLabel15.Text), ParamDirection.Input, True)
        _db.AddParameter("@reiss", SqlDataType.float, Val(FieldTextBox22.Text), ParamDirection.Input, True)
        _db.AddParameter("@reise", SqlDataType.float, Val(FieldTextBox20.Text), ParamDirection.Input, True)
        _db.AddParameter("@reissne", SqlDataType.float, Val(FieldTextBox19.Text), ParamDirection.Input, True)
        _db.AddParameter("@reisswne", SqlDataType.float, Val(FieldTextBox21.Text), ParamDirection.Input, True)
        _db.AddParameter("@reoe", SqlDataType.float, Val(FieldTextBox23.Text), ParamDirection.Input, True)
        _db.AddParameter("@rehbyr", SqlDataType.float, Val(FieldTextBox16.Text), ParamDirection.Input, True)
        _db.AddParameter("@renhbr", SqlDataType.float, Val(FieldTextBox17.Text), ParamDirection.Input, True)
        _db.AddParameter("@recbyr", SqlDataType.float, Val(FieldTextBox14.Text), ParamDirection.Input, True)
        _db.AddParameter("@recshr", SqlDataType.float, Val(FieldTextBox15.Text), ParamDirection.Input, True)
        _db.AddParameter("@repob", SqlDataType.float, Val(FieldTextBox18.Text), ParamDirection.Input, True)
        _db.AddParameter("@reab", SqlDataType.float, Val(FieldTextBox18.Text), ParamDirection.Input, True)
        _db.AddParameter("@reppob", SqlDataType.float, Val(OwnerTwoTextBox.Text), ParamDirection.Input, True)
        _db.AddParameter("@remobpi", SqlDataType.float, Val(FieldTextBox30.Text), ParamDirection.Input, True)
        _db.AddParameter("@retrib", SqlDataType.float, Val(FieldTextBox29.Text), ParamDirection.Input, True)
        _db.AddParameter("@reitsb", SqlDataType.float, Val(FieldTextBox32.Text), ParamDirection.Input, True)
        _db.AddParameter("@resbeeanm", SqlDataType.float, 0, ParamDirection.Input, True)
        _db.AddParameter("@reitan", SqlDataType.float, Val(FieldTextBox27.Text), ParamDirection.Input, True)
        _db.AddParameter("@renat", SqlDataType.float, Val(FieldTextBox28.Text), ParamDirection.Input, True)
        ' Val is applied to the record number first, so leading zeros and trailing text are
        ' dropped; for example "00045x" gives 45.
        _db.AddParameter("@reba", SqlDataType.varchar, Val(RecordIdTextBox.Text), ParamDirection.Input, True)
        _db.ExecuteCommand()

        ' Sums the CallID values of the rows whose Check cell is True; this is a sum, not a count.
        ' Unchecked rows add nothing, and with no checked rows the total stays 0. Example: checked
        ' rows with CallID 101 and 205 give 306.
        Dim selectedTotal As Double = 0
        For i As Integer = 0 To GridViewOne.RowCount - 1
            If GridViewOne.GetRowCellValue(i, "Check") = True Then
                selectedTotal += Val(GridViewOne.GetRowCellValue(i, "CallID"))
            End If
        Next i

        ' The total and the record number are joined into one SQL string; with a total of 306 and
        ' RecordIdTextBox "45" the text is "rebe306reba45".
        _sqlText = "rebe" & selectedTotal & "reba" & Val(RecordIdTextBox.Text)
        _db.ExecuteSql(_sqlText)


    End Sub

    ''' <summary>
    ''' Walks every row of GridViewOne and, for each checked row, either calls SaveItems or writes
    ''' one detail call, depending on its CallExpense. Unchecked rows send a statement only when
    ''' they carry an AdvanceToId. The record number is read again from RecordIdTextBox for every
    ''' row.
    ''' </summary>
    Public Sub SaveRowDetails()

        For i As Integer = 0 To GridViewOne.RowCount - 1
            If GridViewOne.GetRowCellValue(i, "Check") = True Then
                Dim call_expense As Double = Val(GridViewOne.GetRowCellValue(i, "CallExpense"))
                ' A zero expense calls SaveItems with the record number. This happens once for
                ' each such checked row, each time with the same number.
                If call_expense = 0 Then
                    SaveItems(CInt(Val(RecordIdTextBox.Text)))
                ElseIf call_expense > 0 Then
                    ' Each positive-expense row gets its own prepared command, and the whole
                    ' parameter set is rebuilt for that row: fixed zeros and empty strings mixed
                    ' with the row's own cells.
                    _db.PrepareCommand("a6e2", CommandKind.StoredProcedure)
                    _db.AddParameter("@reba", SqlDataType.int, Val(RecordIdTextBox.Text), ParamDirection.Input, True)
                    _db.AddParameter("@itmt", SqlDataType.int, AppSettings.ExpenseItemType, ParamDirection.Input, True)
                    _db.AddParameter("@ete", SqlDataType.float, 1, ParamDirection.Input, True)
                    _db.AddParameter("@etd", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _db.AddParameter("@ter", SqlDataType.float, 0, ParamDirection.Input, True)
                    ' AppSettings.ExpenseMode picks the cost column. "1" and "4" send
                    ' PurchaseFuelCost as @tpan, "2" sends ServiceCost as @tpobl, and any other
                    ' mode sends neither parameter.
                    Select Case AppSettings.ExpenseMode
                        Case "1", "4"
                            _db.AddParameter("@tpan", SqlDataType.float, Val(GridViewOne.GetRowCellValue(i, "PurchaseFuelCost")), ParamDirection.Input, True) 'Fuel Cost
                        Case "2"
                            _db.AddParameter("@tpobl", SqlDataType.float, Val(GridViewOne.GetRowCellValue(i, "ServiceCost")), ParamDirection.Input, True) 'Service Cost
                    End Select
                    _db.AddParameter("@tpt", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _db.AddParameter("@tafid", SqlDataType.int, Val(GridViewOne.GetRowCellValue(i, "AdvanceFromId")), ParamDirection.Input, True)
                    _db.AddParameter("@tpifid", SqlDataType.int, Val(GridViewOne.GetRowCellValue(i, "CashIssueId")), ParamDirection.Input, True)
                    _db.AddParameter("@tpis", SqlDataType.int, 0, ParamDirection.Input, True)
                    _db.AddParameter("@tpb", SqlDataType.float, 0, ParamDirection.Input, True)
                    ' The same mode picks the price column, but here both branches use @tptana; a
                    ' mode other than "1", "2" or "4" again leaves it out.
                    Select Case AppSettings.ExpenseMode
                        Case "1", "4"
                            _db.AddParameter("@tptana", SqlDataType.float, Val(GridViewOne.GetRowCellValue(i, "PurchaseFuelPrice")), ParamDirection.Input, True) 'Purchase Fuel Price
                        Case "2"
                            _db.AddParameter("@tptana", SqlDataType.float, Val(GridViewOne.GetRowCellValue(i, "ServicePrice")), ParamDirection.Input, True) 'Service Price
                    End Select
                    _db.AddParameter("@tpartv", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@tpaa", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@tpta", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@tpna", SqlDataType.varchar, "", ParamDirection.Input, True)
                    ' The selected NoteBox value is sent with every detail row, as in
                    ' SaveCurrentRecord.
                    _db.AddParameter("@ressnid", SqlDataType.int, NoteBox.SelectedValue, ParamDirection.Input, True)
                    _db.AddParameter("@peb", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@prbf", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@Slas", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@Slar", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@aaer", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@paar", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@aalas", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@cpeb", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@paeb", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@aaeb", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@caeb", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@cbh", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@trnn", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _db.AddParameter("@prfc", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@prcobf", SqlDataType.float, 0, ParamDirection.Input, True)
                    ' IIf is an ordinary function, so both of its value arguments are evaluated
                    ' and the cell is read twice. A Nothing cell becomes an empty string here and
                    ' 0 in the amount and balance parameters below.
                    _db.AddParameter("@Feb_prnm", SqlDataType.varchar, IIf(GridViewOne.GetRowCellValue(i, "FuelEpCode") Is Nothing, "", GridViewOne.GetRowCellValue(i, "FuelEpCode")), ParamDirection.Input, True)
                    _db.AddParameter("@bnkcp", SqlDataType.varchar, IIf(GridViewOne.GetRowCellValue(i, "ExpenseEpCode") Is Nothing, "", GridViewOne.GetRowCellValue(i, "ExpenseEpCode")), ParamDirection.Input, True)
                    _db.AddParameter("@ExhsCnpr", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _db.AddParameter("@tbnkt", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _db.AddParameter("@tbnka", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _db.AddParameter("@txnkp", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _db.AddParameter("@txgnt", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _db.AddParameter("@txfn", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _db.AddParameter("@tacba", SqlDataType.float, Val(GridViewOne.GetRowCellValue(i, "FuelAccountBalance")), ParamDirection.Input, True)
                    _db.AddParameter("@tcam", SqlDataType.float, Val(GridViewOne.GetRowCellValue(i, "ExpenseAccountBalance")), ParamDirection.Input, True)
                    _db.AddParameter("@prsam", SqlDataType.float, IIf(GridViewOne.GetRowCellValue(i, "FuelAmount") Is Nothing, 0, GridViewOne.GetRowCellValue(i, "FuelAmount")), ParamDirection.Input, True)
                    _db.AddParameter("@prps", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@crsam", SqlDataType.float, IIf(GridViewOne.GetRowCellValue(i, "ExpenseAmount") Is Nothing, 0, GridViewOne.GetRowCellValue(i, "ExpenseAmount")), ParamDirection.Input, True)
                    _db.AddParameter("@Prbbal", SqlDataType.float, IIf(GridViewOne.GetRowCellValue(i, "FCashAccountBalance") Is Nothing, 0, GridViewOne.GetRowCellValue(i, "FCashAccountBalance")), ParamDirection.Input, True)
                    _db.AddParameter("@prcbal", SqlDataType.float, IIf(GridViewOne.GetRowCellValue(i, "CashAccountBalance") Is Nothing, 0, GridViewOne.GetRowCellValue(i, "CashAccountBalance")), ParamDirection.Input, True)
                    _db.AddParameter("@prbbla", SqlDataType.float, IIf(GridViewOne.GetRowCellValue(i, "BanckAccountBalance") Is Nothing, 0, GridViewOne.GetRowCellValue(i, "BanckAccountBalance")), ParamDirection.Input, True)
                    _db.AddParameter("@pblla", SqlDataType.float, IIf(GridViewOne.GetRowCellValue(i, "PublicLoanAccountBalance") Is Nothing, 0, GridViewOne.GetRowCellValue(i, "PublicLoanAccountBalance")), ParamDirection.Input, True)
                    _db.AddParameter("@pprbbba", SqlDataType.float, IIf(GridViewOne.GetRowCellValue(i, "PFCashAccountBalance") Is Nothing, 0, GridViewOne.GetRowCellValue(i, "PFCashAccountBalance")), ParamDirection.Input, True)
                    _db.AddParameter("@Prprcbba", SqlDataType.float, IIf(GridViewOne.GetRowCellValue(i, "PCashAccountBalance") Is Nothing, 0, GridViewOne.GetRowCellValue(i, "PCashAccountBalance")), ParamDirection.Input, True)
                    _db.AddParameter("@Prprbbl", SqlDataType.float, IIf(GridViewOne.GetRowCellValue(i, "PBanckAccountBalance") Is Nothing, 0, GridViewOne.GetRowCellValue(i, "PBanckAccountBalance")), ParamDirection.Input, True)
                    _db.AddParameter("@Prtnm", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _db.AddParameter("@Prlwain", SqlDataType.float, IIf(GridViewOne.GetRowCellValue(i, "LoanWithdrawAmount") Is Nothing, 0, GridViewOne.GetRowCellValue(i, "LoanWithdrawAmount")), ParamDirection.Input, True)
                    _db.AddParameter("@cbmn", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@cbmp", SqlDataType.varchar, "", ParamDirection.Input, True)
                    _db.AddParameter("@cbnl", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@cbnp", SqlDataType.float, 0, ParamDirection.Input, True)
                    _db.AddParameter("@netbalance", SqlDataType.int, 0, ParamDirection.Input, True)
                    ' The row's CallExpense is sent again as @setceoam, after the branch above has
                    ' already required it to be above 0.
                    _db.AddParameter("@setceoam", SqlDataType.float, Val(GridViewOne.GetRowCellValue(i, "CallExpense")), ParamDirection.Input, True)
                    _db.ExecuteCommand()

                End If


            Else
                ' For an unchecked row, a positive AdvanceToId sends a statement built from that
                ' id; an id of 12 gives "a30b12". Rows with no id, or with a value that Val reads
                ' as 0, are skipped.
                If Val(GridViewOne.GetRowCellValue(i, "AdvanceToId")) > 0 Then
                    _sqlText = "a30b" & Val(GridViewOne.GetRowCellValue(i, "AdvanceToId"))
                    _db.ExecuteSql(_sqlText)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Runs follow-up SQL text: one statement per GridViewOne row, then record-level statements,
    ''' then two conditional ones driven by FieldLabel31 and ModeComboBox. Each statement is put in
    ''' _sqlText and passed to ExecuteSql one at a time, in the order written.
    ''' </summary>
    Public Sub SendBatchCommands()
        ' Unlike SaveRowDetails, this loop does not look at the Check cell, so every row sends its
        ' AdvanceFromId, and a row with no id sends the text with 0.
        For i As Integer = 0 To GridViewOne.RowCount - 1
            _sqlText = "trid" & Val(GridViewOne.GetRowCellValue(i, "AdvanceFromId"))
            _db.ExecuteSql(_sqlText)
        Next i
        ' _itemCount is the count loaded by InitializeScreen through GetCountByCode; with record
        ' 45 and a count of 3 the text is "rebe45umsr3exne".
        _sqlText = "rebe" & Val(RecordIdTextBox.Text) & "umsr" & _itemCount & "exne"
        _db.ExecuteSql(_sqlText)
        _sqlText = "bajh" & Val(RecordIdTextBox.Text)
        _db.ExecuteSql(_sqlText)
        ' The FieldLabel31 text is trimmed before the comparison, so " 2 " also matches.
        ' _existingRows then decides between two statements: when it is 0, one built from
        ' FieldLabel32 and the record number; otherwise, one built from _existingRows itself.
        If Trim(FieldLabel31.Text) = "2" Then
            If _existingRows = 0 Then
                _sqlText = "cher" & Val(FieldLabel32.Text) & "rtid" & Val(RecordIdTextBox.Text)
                _db.ExecuteSql(_sqlText)
            Else
                _sqlText = "b2cm" & _existingRows
                _db.ExecuteSql(_sqlText)
            End If
        End If
        ' Only a ModeComboBox value of "2" sends the statement built from the three reference
        ' fields _bankRefId, _accountRefId and _entryRefId.
        If ModeComboBox.Text = "2" Then
            _sqlText = "b2e7" & _bankRefId & "rebt" & _accountRefId & "b2cm" & _entryRefId & "persik"
            _db.ExecuteSql(_sqlText)
        End If

    End Sub

    ''' <summary>
    ''' Builds the text of DetailTextBox1 from the trimmed DetailTextBox9, the start date in
    ''' AppSettings.ShortDateFormat and the fare with two decimals. Example: a fare of "12.5" is
    ''' written as "12.50", and a blank fare as "0.00".
    ''' </summary>
    Public Sub ConfigureColumns()
        DetailTextBox1.Text = "casid" & Trim(DetailTextBox9.Text) & "deac" & Format(StartPicker.Value, AppSettings.ShortDateFormat) & "cass" & Format(Val(FareTextBox.Text), "0.00")
    End Sub

    ''' <summary>
    ''' Fills a lookup editor from the result of the given SQL text. It shows CallCustomerNumber,
    ''' keeps CallId as the value, hides three id columns and sets fixed widths. The Text argument
    ''' becomes the caption of the shown column, so an empty string leaves that header blank.
    ''' </summary>
    Public Sub BindLookUpEdit(ByVal lookUp As DevExpress.XtraEditors.LookUpEdit, ByVal StrSP As String, ByVal Text As String)

        Dim DS As System.Data.DataSet
        DS = New System.Data.DataSet
        _sqlText = StrSP
        ' The first table of the result becomes the data source, and it must contain every column
        ' named below, since each one is looked up by name after the columns are generated.
        _db.FillDataSet(_sqlText, DS)

        lookUp.Properties.DataSource = DS.Tables(0)
        lookUp.Properties.DisplayMember = "CallCustomerNumber"
        lookUp.Properties.ValueMember = "CallId"
        ' PopulateColumns creates the column list from the data source, so it has to come after
        ' DataSource is set and before any column is hidden, captioned or resized by name.
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("CallId").Visible = False
        lookUp.Properties.Columns("CustomerBillId").Visible = False
        lookUp.Properties.Columns("VoucherTypeId").Visible = False
        lookUp.Properties.Columns("CallCustomerNumber").Caption = Text

        ' The five widths add up to 400 + 100 + 100 + 150 + 150 = 900, the same as the popup width
        ' set after them.
        lookUp.Properties.Columns("CallCustomerNumber").Width = 400
        lookUp.Properties.Columns("CallType").Width = 100
        lookUp.Properties.Columns("CallNumberType").Width = 100
        lookUp.Properties.Columns("CallYearlyAdvance").Width = 150
        lookUp.Properties.Columns("Name").Width = 150
        lookUp.Properties.PopupWidth = 900

    End Sub

    ''' <summary>
    ''' Puts the screen in its browse state. It loads LookUpTwo according to the screen mode, fills
    ''' NoteBox, the item count and the year list, and loads LookUpOne and the report. It then
    ''' enables the grid and the browse buttons and locks the input panel.
    ''' </summary>
    Public Sub InitializeScreen()

        ' ScreenMode "2" and "1" each use their own query with that number as the second argument;
        ' every other value uses a third query with 0. BranchId is placed in the text in all three
        ' cases.
        Select Case AppSettings.ScreenMode
            Case "2"
                BindLookUpEdit(LookUpTwo, "c305 " & AppSettings.BranchId & ", 2", "")
            Case "1"
                BindLookUpEdit(LookUpTwo, "c306 " & AppSettings.BranchId & ", 1", "")
            Case Else
                BindLookUpEdit(LookUpTwo, "c307 " & AppSettings.BranchId & ", 0", "")
        End Select

        ' NoteBox is filled here, and SaveCurrentRecord later indexes _bankData by
        ' NoteBox.SelectedIndex, so the two lists have to stay in step.
        FillComboFromLookupData(NoteBox, "c401")
        ' The count kept in _itemCount is the one SendBatchCommands later puts in its record
        ' statement.
        _itemCount = GetCountByCode("c402")
        FillComboFromYearRange(YearComboBox, "c403 " & AppSettings.BranchId & ", 1")
        LoadMainRecord()
        LoadReport(AppSettings.DefaultFilter, "c404")
        ' In browse state the grid and the Apply, Print and Exit buttons are available, while
        ' Edit, Save and Delete are off and the input panel is locked; EnterNewMode and
        ' EnterEditMode unlock the panel and Save.
        ApplyButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        DeleteButton.Enabled = False
        PrintButton.Enabled = True
        ExitButton.Enabled = True
        GridTwo.Enabled = True
        InputPanel.Enabled = False

    End Sub

    ''' <summary>
    ''' Loads the list that SaveCurrentRecord reads through LookUpOne, with Id as the value and Name
    ''' as the display text, the two columns read there.
    ''' </summary>
    Public Sub LoadMainRecord()

        Dim DS As System.Data.DataSet

        DS = New System.Data.DataSet
        _db.FillDataSet("c304", DS)

        ' An empty result leaves LookUpOne with whatever data source it already had, rather than
        ' clearing it.
        If DS.Tables(0).Rows.Count > 0 Then
            LookUpOne.Properties.DataSource = DS.Tables(0)
            LookUpOne.Properties.ValueMember = "Id"
            LookUpOne.Properties.DisplayMember = "Name"
        End If

    End Sub

    ''' <summary>
    ''' Builds a suggest-and-append autocomplete list for a text box from the first column of each
    ''' row returned by the given SQL text.
    ''' </summary>
    Public Sub SetupAutoComplete(ByVal StrSP As String, ByVal TextBox As System.Windows.Forms.TextBox) 'Fill auto complete text boxes

        Dim autoItems As New System.Windows.Forms.AutoCompleteStringCollection()
        Dim DS As System.Data.DataSet

        DS = New System.Data.DataSet
        _sqlText = StrSP
        _db.FillDataSet(_sqlText, DS)

        For i As Integer = 0 To DS.Tables(0).Rows.Count - 1
            ' CStr is applied to each first-column value, so every value in that column must be
            ' non-null; CStr of DBNull raises an exception.
            autoItems.Add(CStr(DS.Tables(0).Rows(i)(0)))
        Next i

        ' Assigning a new collection replaces any suggestions the text box had before, so calling
        ' this again reloads the list.
        TextBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        TextBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        TextBox.AutoCompleteCustomSource = autoItems

    End Sub

    ''' <summary>
    ''' Puts the screen in new-entry state. It loads suggestions for DetailTextBox1, unlocks the
    ''' input panel and Save, and locks the grid. It also sets _formMode to 1 and fills default
    ''' values for the year, mode, start date and user.
    ''' </summary>
    Public Sub EnterNewMode()
        SetupAutoComplete("sp212", DetailTextBox1)
        InputPanel.Enabled = True
        GridTwo.Enabled = False
        ApplyButton.Enabled = False
        EditButton.Enabled = False
        SaveButton.Enabled = True
        DeleteButton.Enabled = False
        PrintButton.Enabled = True
        ExitButton.Enabled = True
        YearComboBox.Enabled = True
        _formMode = 1
        ' Selecting index 0 requires YearComboBox to hold at least one item; InitializeScreen
        ' fills that list.
        YearComboBox.SelectedIndex = 0

        ModeComboBox.Enabled = True
        ' The default index comes from AppSettings as text and is converted with CInt, so it must
        ' be numeric and within the number of items in ModeComboBox.
        ModeComboBox.SelectedIndex = CInt(AppSettings.DefaultIndex)
        LookUpTwo.EditValue = "CallId"
        ' If fetching the server date fails, the exception is swallowed and StartPicker keeps its
        ' current value.
        Try
            StartPicker.Value = AppSettings.GetServerDate()
        Catch ex As Exception
        End Try
        ' The current user's name goes into DetailTextBox8, which SaveCurrentRecord sends as
        ' @reuz.
        DetailTextBox8.Text = AppSettings.CurrentUserName
    End Sub

    ''' <summary>
    ''' Sets the same control state as EnterNewMode, except that _formMode becomes 0 and
    ''' ModeComboBox is locked. No autocomplete list or default values are loaded, so the fields
    ''' keep what is already shown.
    ''' </summary>
    Public Sub EnterEditMode()

        InputPanel.Enabled = True
        GridTwo.Enabled = False
        ApplyButton.Enabled = False
        EditButton.Enabled = False
        SaveButton.Enabled = True
        DeleteButton.Enabled = False
        PrintButton.Enabled = True
        ExitButton.Enabled = True
        YearComboBox.Enabled = True
        YearComboBox.SelectedIndex = 0

        ' Locking ModeComboBox stops the mode from changing while editing; SaveCurrentRecord sends
        ' that mode as @regd, and SendBatchCommands tests it for "2".
        ModeComboBox.Enabled = False
        _formMode = 0

    End Sub

End Class

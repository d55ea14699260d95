Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary

Partial Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends records built from this form's controls to the database through `_dataAccess`
    ''' stored-procedure calls, keeps running totals on the form, and prints the resulting document.
    ''' `SaveEntry`, `SaveDetail` and `SaveSummary` each first refresh `_reportTitle` through
    ''' `ParseTemplate`, then send one procedure call whose amounts and texts are read from controls
    ''' at that moment. `PostBatch` resolves account IDs from the selected payment type and writes a
    ''' line through `SaveDetail`. It then reads three totals for `hid` and writes them back, and
    ''' rebuilds a summary value from the detail rows of `hid`. `PrintReport` loads a report file
    ''' either as a Stimulsoft or as a Crystal report, fills its variables or parameters, then
    ''' prints or shows it and can export a PDF. All methods share the `_commandText` field, which
    ''' every query overwrites, so it only ever holds the most recent SQL text.
    ''' </summary>
    Friend txtRBpokok As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Running total that `SaveEntry` grows by `TextBox18`. It is stored with thousands separators,
    ''' so the commas are stripped before `Val` reads it back.
    ''' </summary>
    Friend lblHMAmount As System.Windows.Forms.TextBox
    ''' <summary>
    ''' `PostBatch` uses `SelectedIndex` as a row index into `_dataSet.Tables(0)` and
    ''' `SelectedValue` as a lookup key, so the item order must match that table's row order.
    ''' </summary>
    Friend cmbHMPaymentType As System.Windows.Forms.ComboBox
    Friend txtHMTotalBayarFinal As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Amount parsed with `CDbl` by `SaveEntry`, `SaveDetail` and `PostBatch`. Empty or non-numeric
    ''' text throws an `InvalidCastException` at the first `CDbl`.
    ''' </summary>
    Friend TextBox18 As System.Windows.Forms.TextBox
    Friend txtHMLebih As System.Windows.Forms.TextBox
    ''' <summary>
    ''' `SaveEntry` and `SaveSummary` read a cell of the focused row, so the result depends on which
    ''' row has focus when the save runs.
    ''' </summary>
    Friend DGV As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' Overwritten with the scalar read back after each `SaveEntry` or `SaveSummary`.
    ''' </summary>
    Friend lblTPaymentID As System.Windows.Forms.Label
    ''' <summary>
    ''' Running total that `SaveEntry` and `SaveSummary` each grow by `AmountTextBox`.
    ''' </summary>
    Friend txtTItemMCode As System.Windows.Forms.TextBox
    Friend txtCBank As DevExpress.XtraEditors.LookUpEdit

    ''' <summary>
    ''' Writes one record from the current control values, then reads an ID back into
    ''' `lblTPaymentID` and adds the posted amounts to the on-screen totals. It differs from
    ''' `SaveSummary` by using `TextBox18` as the debit/credit amount and also growing
    ''' `lblHMAmount`.
    ''' </summary>
    Public Sub SaveEntry(ByVal hid As Integer, ByVal Header As Integer, ByVal key As Integer, ByVal AccCodeID3 As Integer, ByVal Debit As Integer, ByVal Entrydate As String)
        ' Must run before the `@LDescription` parameter is added, because that parameter reads
        ' `_reportTitle`, which `ParseTemplate` rebuilds from the current controls.
        ParseTemplate()
        _dataAccess.fnSetCommand("", CommandKind.StoredProcedure)
        _dataAccess.fnAddParameter("@LJournalDate", SqlDataType.DateTime, Entrydate, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LEntryDate", SqlDataType.DateTime, Entrydate, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LHID", SqlDataType.Int, hid, ParamDirection.Input, True)

        _dataAccess.fnAddParameter("@LAccCodeID", SqlDataType.Int, AccCodeID3, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LLegID", SqlDataType.Int, 0, ParamDirection.Input, True)

        ' If `TextBox18` is not numeric, `CDbl` throws here, before `fnExecuteNonQuery`, so
        ' nothing is written and the totals below stay unchanged.
        _dataAccess.fnAddParameter("@LDebitCredit", SqlDataType.Float, CDbl(TextBox18.Text), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LSection", SqlDataType.Int, Header, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LDebitCredit2", SqlDataType.Float, CDbl(TextBox18.Text), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LSection2", SqlDataType.Int, key, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LDescription", SqlDataType.VarChar, _reportTitle, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LTextDescription", SqlDataType.VarChar, Trim(txtHMLebih.Text), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LCurrNameID", SqlDataType.VarChar, AccCodeID3, ParamDirection.Input, True)

        _dataAccess.fnAddParameter("@LTransportID", SqlDataType.Int, 0, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LTableName", SqlDataType.Int, Debit, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LColumnName", SqlDataType.VarChar, "", ParamDirection.Input, True)

        _dataAccess.fnAddParameter("@LCreditRate", SqlDataType.Float, CDbl(AmountTextBox.Text), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LCredit", SqlDataType.Float, 0, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LCurrencyBuy", SqlDataType.Float, 0, ParamDirection.Input, True)

        _dataAccess.fnAddParameter("@LCreatedBy", SqlDataType.VarChar, 0, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LModifiedBy", SqlDataType.Int, 0, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LCusID", SqlDataType.Int, CDbl(txtCBank.EditValue), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)

        ' The choice depends on `AppSettings.CompanyID`. One branch stamps `@LDateTimeCreated`
        ' with `Entrydate`; the other passes `DBNull.Value`.
        If AppSettings.CompanyID = "" Then
            _dataAccess.fnAddParameter("@ModifiedByName", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _dataAccess.fnAddParameter("@LDateTimeCreated", SqlDataType.DateTime, Entrydate, ParamDirection.Input, True)
        Else
            _dataAccess.fnAddParameter("@ModifiedByName", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _dataAccess.fnAddParameter("@LDateTimeCreated", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        _dataAccess.fnAddParameter("", SqlDataType.VarChar, My.Computer.Name, ParamDirection.Input, True)
        ' The current time is sent as text formatted with `AppSettings.DateTimeFormat`, so that
        ' format must be one the DateTime parameter can take.
        _dataAccess.fnAddParameter("@LDateTimeModified", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateTimeFormat & ""), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LModifiedByName", SqlDataType.VarChar, AppSettings.UserName, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LDescription", SqlDataType.VarChar, DGV.GetFocusedRowCellValue(""), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LRefNo", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LUnitID", SqlDataType.Int, AppSettings.UnitID, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LItemCode", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LExchangeRate", SqlDataType.Float, 0, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LNote", SqlDataType.VarChar, "", ParamDirection.Input, True)
        ' Every parameter is added between `fnSetCommand` and this call, so they all go with this
        ' one procedure execution.
        _dataAccess.fnExecuteNonQuery()

        ' Runs after the insert, so the scalar lookup keyed on `Debit` and `hid` sees the record
        ' just written.
        _commandText = "" & Debit & "" & hid
        lblTPaymentID.Text = CStr(_dataAccess.fnGetSingleValue(_commandText))

        ' Commas are removed first because `Val` stops at the first non-numeric character.
        ' Example: `"1,250.50"` becomes `1250.5`, plus `TextBox18` = 100 gives 1350.5, formatted
        ' as `"1,350.50"`. A zero total formats as `".00"`, which `Val` still reads as 0.
        lblHMAmount.Text = Format(Val(Replace(lblHMAmount.Text, ",", "")) + Val(TextBox18.Text), "#,###.00##")
        ' Same accumulation as above, but adds `AmountTextBox` to `txtTItemMCode`.
        txtTItemMCode.Text = Format(Val(Replace(txtTItemMCode.Text, ",", "")) + Val(AmountTextBox.Text), "#,###.00##")
    End Sub

    ''' <summary>
    ''' Resolves account IDs from the payment type, posts a detail line, adds a linked procedure
    ''' record, and refreshes the stored totals and summary for `hid`. It ends by clearing
    ''' `ActiveCheck`.
    ''' </summary>
    Public Sub PostBatch(ByVal hid As Integer, ByVal sectionID As Integer, ByVal optionParam As String, ByVal accountCode As String, ByVal Entrydate As String)
        ' Reads the row at the combo's index rather than its value, so a combo with no selection
        ' (index -1) throws here.
        Dim paymentType As Object = _dataSet.Tables(0).Rows(cmbHMPaymentType.SelectedIndex)("")
        Dim accountID As Integer = 0
        Dim lookUpID As Integer = 0
        Dim paymentTypeID As Integer = 0
        ' Only payment types 4, 12 and 13 fill `accountID`, `lookUpID` and `paymentTypeID`. Any
        ' other value leaves all three at 0, and those zeros flow into every later query and into
        ' `SaveDetail`.
        If paymentType = 4 OrElse paymentType = 12 Then
            _commandText = "" & cmbHMPaymentType.SelectedValue
            accountID = CInt(_dataAccess.fnGetSingleValue(_commandText))
            lookUpID = CInt(_categoryLookUp.EditValue)
            paymentTypeID = CInt(cmbHMPaymentType.SelectedValue)
        ElseIf paymentType = 13 Then
            _commandText = "" & cmbHMPaymentType.SelectedValue
            accountID = CInt(_dataAccess.fnGetSingleValue(_commandText))
            lookUpID = CInt(_categoryLookUp.EditValue)
            paymentTypeID = CInt(cmbHMPaymentType.SelectedValue)
        End If

        ' Looked up from the resolved `accountID`, the caller's `accountCode` and the current
        ' unit.
        Dim detailAccountID As Integer = 0
        _commandText = "" & accountID & "" & accountCode & "" & AppSettings.UnitID
        detailAccountID = CInt(_dataAccess.fnGetSingleValue(_commandText))

        ' Arguments map by position: `SaveDetail` receives `accountID` as its `hid`,
        ' `paymentTypeID` as `Header`, `lookUpID` as `key`, `detailAccountID` as `AccCodeID3`, and
        ' this batch's `hid` as `Debit`.
        SaveDetail(accountID, paymentTypeID, lookUpID, detailAccountID, hid, Entrydate)

        ' Runs after `SaveDetail` has executed, so the scalar it returns reflects the database
        ' including that new record.
        _commandText = "" & accountID & "" & detailAccountID & "" & AppSettings.UnitID & "" & My.Computer.Name & "" & AppSettings.UserName & ""
        Dim journalID As Integer = CInt(_dataAccess.fnGetSingleValue(_commandText))

        ' Links `hid`, `journalID` and `accountID` with the `TextBox18` amount in a second
        ' procedure call.
        _dataAccess.fnSetCommand("", CommandKind.StoredProcedure)
        _dataAccess.fnAddParameter("", SqlDataType.Int, hid, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("", SqlDataType.Int, journalID, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("", SqlDataType.Int, accountID, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("", SqlDataType.Int, "", ParamDirection.Input, True)
        _dataAccess.fnAddParameter("", SqlDataType.Float, CDbl(TextBox18.Text), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _dataAccess.fnAddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _dataAccess.fnExecuteNonQuery()

        Dim totalDebit As Double = 0
        Dim totalCredit As Double = 0
        Dim totalBalance As Double = 0
        ' Three separate scalar queries for `hid` give debit, credit and balance. `CDbl` throws if
        ' any of them returns a value it cannot convert.
        _commandText = "" & hid & ""
        totalDebit = CDbl(_dataAccess.fnGetSingleValue(_commandText))
        _commandText = "" & hid & ""
        totalCredit = CDbl(_dataAccess.fnGetSingleValue(_commandText))
        _commandText = "" & hid & ""
        totalBalance = CDbl(_dataAccess.fnGetSingleValue(_commandText))

        ' `InvariantCulture` keeps a `.` decimal point in the SQL text. For example, under a
        ' culture that uses a comma, 1234.5 would become `"1234,5"` and the concatenated statement
        ' would change meaning.
        _commandText = "" & totalDebit.ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & totalCredit.ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & totalBalance.ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & hid
        _dataAccess.fnExecuteSQL(_commandText)

        ' The same `TextBox18` amount is embedded twice, again with invariant formatting.
        _commandText = "" & CDbl(TextBox18.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & CDbl(TextBox18.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "" & hid
        _dataAccess.fnExecuteSQL(_commandText)

        ' `summaryID` comes from the category lookup, the caller's `sectionID` and `hid`; it is
        ' the target of the update at the end.
        _commandText = "" & CDbl(_categoryLookUp.EditValue) & "" & sectionID & "" & hid
        Dim summaryID As Integer = CInt(_dataAccess.fnGetSingleValue(_commandText))

        Dim detailData As DataSet = New DataSet()
        ' Loads the detail rows of `hid`, which now include the line `SaveDetail` just wrote.
        _commandText = "" & hid & ""
        _dataAccess.fnFillDataSet(_commandText, detailData)

        ' Built row by row. Rows whose tested column equals `_columnIndexA` or 0 contribute two
        ' values, and every other row contributes three.
        Dim columnList As String = ""
        For i As Integer = 0 To detailData.Tables(0).Rows.Count - 1
            If detailData.Tables(0).Rows(i)("") = _columnIndexA Then
                ' The first row starts the list instead of appending to it, so no leading
                ' separator text is added.
                If i = 0 Then
                    columnList = detailData.Tables(0).Rows(i)("") & "" & detailData.Tables(0).Rows(i)("") & ""
                Else
                    columnList = columnList & "" & detailData.Tables(0).Rows(i)("") & "" & detailData.Tables(0).Rows(i)("") & ""
                End If
            ElseIf detailData.Tables(0).Rows(i)("") = 0 Then
                If i = 0 Then
                    columnList = detailData.Tables(0).Rows(i)("") & "" & detailData.Tables(0).Rows(i)("") & ""
                Else
                    columnList = columnList & "" & detailData.Tables(0).Rows(i)("") & "" & detailData.Tables(0).Rows(i)("") & ""
                End If
            Else
                If i = 0 Then
                    columnList = detailData.Tables(0).Rows(i)("") & "" & detailData.Tables(0).Rows(i)("") & "" & detailData.Tables(0).Rows(i)("") & ""
                Else
                    columnList = columnList & "" & detailData.Tables(0).Rows(i)("") & "" & detailData.Tables(0).Rows(i)("") & "" & detailData.Tables(0).Rows(i)("") & ""
                End If
            End If
        Next

        ' With no detail rows, `columnList` stays an empty string and the statement still runs
        ' with it.
        _commandText = "" & columnList & "" & summaryID
        _dataAccess.fnExecuteSQL(_commandText)
        ' Cleared after posting, so the next `SaveDetail` call takes the unchecked `@LDescription`
        ' branch unless the user ticks it again.
        ActiveCheck.Checked = False
    End Sub

    ''' <summary>
    ''' Rebuilds `_reportTitle` from the `AppSettings.OptionDocuTrade` template by replacing
    ''' placeholder tokens with current control values.
    ''' </summary>
    Public Sub ParseTemplate()
        _reportTitle = AppSettings.OptionDocuTrade
        ' Each matched token is removed by `Replace` on every pass. The loop ends when no marker
        ' is left or an unrecognised token is met.
        While _reportTitle.Contains("")
            _reportTitle.Substring(_reportTitle.IndexOf("") + 1, _reportTitle.IndexOf("") - _reportTitle.IndexOf("") - 1)
            ' `strNilai` is the first token including its delimiters. `Replace` substitutes every
            ' occurrence of it at once, so repeated tokens are filled in one pass.
            Dim strNilai As String = _reportTitle.Substring(_reportTitle.IndexOf(""), _reportTitle.IndexOf("") - _reportTitle.IndexOf("") + 1)
            Select Case strNilai
                Case ""
                    ' The round trip through `CDbl` normalises the number. For example,
                    ' `"0100.50"` becomes `"100.5"`; non-numeric text throws.
                    _reportTitle = _reportTitle.Replace(strNilai, CStr(CDbl(txtRBpokok.Text)))
                Case ""
                    _reportTitle = _reportTitle.Replace(strNilai, Trim(_codeTextBox.Text))
                Case ""
                    _reportTitle = _reportTitle.Replace(strNilai, Trim(txtCBank.Text))
                Case ""
                    _reportTitle = _reportTitle.Replace(strNilai, Trim(DateFromLookUp.Text))
                Case ""
                    _reportTitle = _reportTitle.Replace(strNilai, Trim(DateToLookUp.Text))
                ' An unknown token stops the loop and leaves it and every later token unreplaced
                ' in `_reportTitle`.
                Case Else
                    Exit While
            End Select
        End While
    End Sub

    ''' <summary>
    ''' Writes one record like `SaveEntry` but reads no ID back and changes no totals. `PostBatch`
    ''' calls it with arguments in a different positional meaning.
    ''' </summary>
    Public Sub SaveDetail(ByVal hid As Integer, ByVal Header As Integer, ByVal key As Integer, ByVal AccCodeID3 As Integer, ByVal Debit As Integer, ByVal Entrydate As String)
        ParseTemplate()
        _dataAccess.fnSetCommand("", CommandKind.StoredProcedure)
        _dataAccess.fnAddParameter("@LJournalDate", SqlDataType.DateTime, Entrydate, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LEntryDate", SqlDataType.DateTime, Entrydate, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LHID", SqlDataType.Int, hid, ParamDirection.Input, True)

        _dataAccess.fnAddParameter("@LAccCodeID", SqlDataType.Int, AccCodeID3, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LLegID", SqlDataType.Int, 0, ParamDirection.Input, True)

        _dataAccess.fnAddParameter("@LDebitCredit", SqlDataType.Float, CDbl(TextBox18.Text), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LSection", SqlDataType.Int, Header, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LDebitCredit2", SqlDataType.Float, CDbl(TextBox18.Text), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LSection2", SqlDataType.Int, key, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LDescription", SqlDataType.VarChar, _reportTitle, ParamDirection.Input, True)
        ' `SaveDetail` alone takes its text description from `txtHMTotalBayarFinal`.
        _dataAccess.fnAddParameter("@LTextDescription", SqlDataType.VarChar, Trim(txtHMTotalBayarFinal.Text), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LCurrNameID", SqlDataType.VarChar, AccCodeID3, ParamDirection.Input, True)

        _dataAccess.fnAddParameter("@LTransportID", SqlDataType.Int, 0, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LTableName", SqlDataType.Int, Debit, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LColumnName", SqlDataType.VarChar, "", ParamDirection.Input, True)

        ' Unlike `SaveEntry`, `@LCreditRate` here is the `TextBox18` amount, not `AmountTextBox`.
        _dataAccess.fnAddParameter("@LCreditRate", SqlDataType.Float, CDbl(TextBox18.Text), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LCredit", SqlDataType.Float, 0, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LCurrencyBuy", SqlDataType.Float, 0, ParamDirection.Input, True)

        _dataAccess.fnAddParameter("@LCreatedBy", SqlDataType.VarChar, 0, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LModifiedBy", SqlDataType.Int, 0, ParamDirection.Input, True)
        ' `@LCusID` is fixed at 0 here instead of coming from `txtCBank`.
        _dataAccess.fnAddParameter("@LCusID", SqlDataType.Int, 0, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)

        If AppSettings.CompanyID = "" Then
            _dataAccess.fnAddParameter("@ModifiedByName", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _dataAccess.fnAddParameter("@LDateTimeCreated", SqlDataType.DateTime, Entrydate, ParamDirection.Input, True)
        Else
            _dataAccess.fnAddParameter("@ModifiedByName", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _dataAccess.fnAddParameter("@LDateTimeCreated", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        _dataAccess.fnAddParameter("", SqlDataType.VarChar, My.Computer.Name, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LDateTimeModified", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateTimeFormat & ""), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LModifiedByName", SqlDataType.VarChar, AppSettings.UserName, ParamDirection.Input, True)
        ' Reads `ActiveCheck`, which `PostBatch` clears only after this call returns.
        If ActiveCheck.Checked Then
            _dataAccess.fnAddParameter("@LDescription", SqlDataType.VarChar, "", ParamDirection.Input, True)
        Else
            _dataAccess.fnAddParameter("@LDescription", SqlDataType.VarChar, "", ParamDirection.Input, True)
        End If
        _dataAccess.fnAddParameter("@LRefNo", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LUnitID", SqlDataType.Int, AppSettings.UnitID, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LItemCode", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LExchangeRate", SqlDataType.Float, 0, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LNote", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _dataAccess.fnExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Writes one record using `AmountTextBox` for all amounts, then reads an ID into
    ''' `lblTPaymentID` and grows only `txtTItemMCode`.
    ''' </summary>
    Public Sub SaveSummary(ByVal hid As Integer, ByVal Header As Integer, ByVal key As Integer, ByVal AccCodeID3 As Integer, ByVal Debit As Integer, ByVal Entrydate As String)
        ParseTemplate()
        _dataAccess.fnSetCommand("", CommandKind.StoredProcedure)
        _dataAccess.fnAddParameter("@LJournalDate", SqlDataType.DateTime, Entrydate, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LEntryDate", SqlDataType.DateTime, Entrydate, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LHID", SqlDataType.Int, hid, ParamDirection.Input, True)

        _dataAccess.fnAddParameter("@LAccCodeID", SqlDataType.Int, AccCodeID3, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LLegID", SqlDataType.Int, 0, ParamDirection.Input, True)

        ' `AmountTextBox` must hold a number; otherwise `CDbl` throws before anything is executed.
        _dataAccess.fnAddParameter("@LDebitCredit", SqlDataType.Float, CDbl(AmountTextBox.Text), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LSection", SqlDataType.Int, Header, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LDebitCredit2", SqlDataType.Float, CDbl(AmountTextBox.Text), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LSection2", SqlDataType.Int, key, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LDescription", SqlDataType.VarChar, _reportTitle, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LTextDescription", SqlDataType.VarChar, Trim(txtHMLebih.Text), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LCurrNameID", SqlDataType.VarChar, AccCodeID3, ParamDirection.Input, True)

        _dataAccess.fnAddParameter("@LTransportID", SqlDataType.Int, 0, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LTableName", SqlDataType.Int, Debit, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LColumnName", SqlDataType.VarChar, "", ParamDirection.Input, True)

        _dataAccess.fnAddParameter("@LCreditRate", SqlDataType.Float, CDbl(AmountTextBox.Text), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LCredit", SqlDataType.Float, 0, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LCurrencyBuy", SqlDataType.Float, 0, ParamDirection.Input, True)

        _dataAccess.fnAddParameter("@LCreatedBy", SqlDataType.VarChar, 0, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LModifiedBy", SqlDataType.Int, 0, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LCusID", SqlDataType.Int, CDbl(txtCBank.EditValue), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("", SqlDataType.VarChar, "", ParamDirection.Input, True)

        If AppSettings.CompanyID = "" Then
            _dataAccess.fnAddParameter("@ModifiedByName", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _dataAccess.fnAddParameter("@LDateTimeCreated", SqlDataType.DateTime, Entrydate, ParamDirection.Input, True)
        Else
            _dataAccess.fnAddParameter("@ModifiedByName", SqlDataType.VarChar, "", ParamDirection.Input, True)
            _dataAccess.fnAddParameter("@LDateTimeCreated", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        _dataAccess.fnAddParameter("", SqlDataType.VarChar, My.Computer.Name, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LDateTimeModified", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateTimeFormat & ""), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LModifiedByName", SqlDataType.VarChar, AppSettings.UserName, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LDescription", SqlDataType.VarChar, DGV.GetFocusedRowCellValue(""), ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LRefNo", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LUnitID", SqlDataType.Int, AppSettings.UnitID, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LItemCode", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LExchangeRate", SqlDataType.Float, 0, ParamDirection.Input, True)
        _dataAccess.fnAddParameter("@LNote", SqlDataType.VarChar, "", ParamDirection.Input, True)
        _dataAccess.fnExecuteNonQuery()

        ' Runs after the insert, so the lookup keyed on `Debit` and `hid` can see the new record.
        _commandText = "" & Debit & "" & hid
        lblTPaymentID.Text = CStr(_dataAccess.fnGetSingleValue(_commandText))

        ' Uses the same comma-stripping accumulation as `SaveEntry`. `lblHMAmount` is left
        ' unchanged here.
        txtTItemMCode.Text = Format(Val(Replace(txtTItemMCode.Text, ",", "")) + Val(AmountTextBox.Text), "#,###.00##")
    End Sub

    ''' <summary>
    ''' Chooses Stimulsoft or Crystal according to `reportFileName`, fills company and amount data,
    ''' then prints or shows the report and optionally exports a PDF named from `_codeTextBox` and
    ''' `documentNo`.
    ''' </summary>
    Public Sub PrintReport(ByVal reportID As Integer, ByVal printDirectly As Boolean, ByVal skipPrompt As Boolean, ByVal reportFileName As String, ByVal documentNo As String, ByVal exportToPdf As Boolean)
        Dim sourceData As DataSet
        Dim typedData As TypedDataSet
        Dim crystalReport As ReportDocument
        Dim paramValues As ParameterValues
        Dim discreteValue As ParameterDiscreteValue
        Dim noteID As Integer

        ' The Stimulsoft path returns at its end, so the Crystal code below runs only when this
        ' test fails.
        If reportFileName.Contains("") Then
            Dim receiptReport As New StiReport()
            ' Drops the last 9 characters of the startup folder before appending the file name.
            ' For example, `"C:\Work\abcdefghi"` becomes `"C:\Work\"`. A startup path shorter than
            ' 9 characters makes `Strings.Left` throw.
            receiptReport.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportFileName)
            receiptReport.Compile()
            Dim amountID As Integer
            Dim amountWords As String
            Dim totalAmount, categoryAmount As Double
            Dim viewerForm As ReportViewerForm

            ' Must follow `Compile`, because `CompiledReport` only exists after compiling. Every
            ' database in the dictionary is pointed at `AppSettings.ConnectionString`.
            For Each database As StiSqlDatabase In receiptReport.CompiledReport.Dictionary.Databases
                database.ConnectionString = AppSettings.ConnectionString
            Next

            ' `amountID` is looked up from the numeric value of `AmountLabel`; non-numeric label
            ' text throws in `CDbl`.
            _commandText = "" & CDbl(AmountLabel.Text)
            amountID = CInt(_dataAccess.fnGetSingleValue(_commandText))
            amountWords = ""
            ' A zero ID skips the words lookup, so `amountWords` stays an empty string and one
            ' report variable is set to it.
            If amountID = 0 Then
                receiptReport("") = ""
            Else
                _commandText = "" & amountID & ""
                amountWords = CStr(_dataAccess.fnGetSingleValue(_commandText))
            End If

            ' Both totals are queried even when `amountID` is 0; `CDbl` throws if a query returns
            ' something unconvertible.
            totalAmount = 0
            _commandText = "" & amountID
            totalAmount = CDbl(_dataAccess.fnGetSingleValue(_commandText))

            categoryAmount = 0
            _commandText = "" & amountID & "" & _categoryLookUp.EditValue
            categoryAmount = CDbl(_dataAccess.fnGetSingleValue(_commandText))

            receiptReport("") = AppSettings.CompanyName
            receiptReport("") = "" & AppSettings.UnitID
            receiptReport("") = "" & reportID
            receiptReport("") = documentNo
            receiptReport("") = AppSettings.CompanyAddress
            receiptReport("") = AppSettings.CompanyPhone
            receiptReport("") = AppSettings.CompanyFax
            receiptReport("") = amountWords
            receiptReport("") = categoryAmount
            receiptReport("") = totalAmount
            ' Variables are all set before `Render`, so the rendered pages use them.
            receiptReport.Render(False)
            receiptReport.Dictionary.Synchronize()

            viewerForm = New ReportViewerForm("", Nothing, "", printDirectly)
            viewerForm.StiViewer.Report = receiptReport
            viewerForm.StiViewer.Refresh()
            ' The viewer is created in every case, but it is only shown when `printDirectly` is
            ' False.
            viewerForm.MdiParent = My.Forms.SessionInfo
            ' `printDirectly` chooses between sending to the printer and showing the viewer form.
            If printDirectly Then
                receiptReport.Print(True)
            Else
                viewerForm.Show()
            End If

            If exportToPdf And exportToPdf Then
                If Not Directory.Exists("") Then
                    Directory.CreateDirectory(Application.StartupPath & "")
                End If
                ' The PDF lands under the startup folder, with a name built from the code box text
                ' and `documentNo`.
                Dim exportPath As String = Application.StartupPath & "" & _codeTextBox.Text & "" & documentNo & ""
                viewerForm.StiViewer.Report = receiptReport
                viewerForm.StiViewer.Refresh()
                receiptReport.ExportDocument(StiExportFormat.Pdf, exportPath)
            End If
            ' Stops here so the Crystal path never also runs for a Stimulsoft file.
            Return
        End If

        ' Crystal path: rows for `reportID` are loaded and then copied into the typed dataset the
        ' report is bound to.
        sourceData = New DataSet()
        _commandText = "" & reportID
        _dataAccess.fnFillDataSet(_commandText, sourceData)

        typedData = New TypedDataSet()
        ' Copies cells by column index. The source query's column order must match the typed
        ' table's, and extra source columns throw an out-of-range error.
        For i As Integer = 0 To sourceData.Tables(0).Rows.Count - 1
            typedData.Tables("").Rows.Add()
            For j As Integer = 0 To sourceData.Tables(0).Columns.Count - 1
                typedData.Tables("").Rows(i)(j) = sourceData.Tables(0).Rows(i)(j)
            Next
        Next

        crystalReport = New ReportDocument()
        ' Same path rule as the Stimulsoft branch: the last 9 characters of the startup folder are
        ' dropped.
        crystalReport.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportFileName)
        crystalReport.SetDataSource(typedData)

        paramValues = New ParameterValues()
        ' One `ParameterDiscreteValue` is reused for all six parameters, each set just before its
        ' `ApplyCurrentValues` call.
        discreteValue = New ParameterDiscreteValue()

        discreteValue.Value = documentNo
        Dim paramField1 As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields("")
        paramValues = paramField1.CurrentValues
        ' `Clear` removes earlier current values, so each parameter ends up holding only the value
        ' added next.
        paramValues.Clear()
        paramValues.Add(discreteValue)
        paramField1.ApplyCurrentValues(paramValues)

        discreteValue.Value = AppSettings.CompanyName
        Dim paramField2 As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields("")
        paramValues = paramField2.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        paramField2.ApplyCurrentValues(paramValues)

        discreteValue.Value = AppSettings.CompanyAddress
        Dim paramField3 As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields("")
        paramValues = paramField3.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        paramField3.ApplyCurrentValues(paramValues)

        discreteValue.Value = AppSettings.CompanyPhone
        Dim paramField4 As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields("")
        paramValues = paramField4.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        paramField4.ApplyCurrentValues(paramValues)

        discreteValue.Value = AppSettings.CompanyFax
        Dim paramField5 As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields("")
        paramValues = paramField5.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        paramField5.ApplyCurrentValues(paramValues)

        ' Same `AmountLabel` lookup as the Stimulsoft path. A zero ID gives the sixth parameter
        ' the value 0.
        _commandText = "" & CDbl(AmountLabel.Text)
        noteID = CInt(_dataAccess.fnGetSingleValue(_commandText))
        If noteID = 0 Then
            discreteValue.Value = 0
        Else
            _commandText = "" & noteID & ""
            discreteValue.Value = _dataAccess.fnGetSingleValue(_commandText)
            ' A looked-up value equal to `Nothing` falls back to 0, so the parameter always
            ' receives a value.
            If discreteValue.Value = Nothing Then
                discreteValue.Value = 0
            End If
        End If
        Dim paramField6 As ParameterFieldDefinition = crystalReport.DataDefinition.ParameterFields("")
        paramValues = paramField6.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        paramField6.ApplyCurrentValues(paramValues)

        ' With `skipPrompt`, one copy is printed or the viewer is shown without asking the user.
        If skipPrompt Then
            If printDirectly Then
                ' Page range 0, 0 asks Crystal for all pages, uncollated, one copy.
                crystalReport.PrintToPrinter(1, False, 0, 0)
            Else
                My.Forms.ReportConfig.CrystalViewer.ReportSource = crystalReport
                My.Forms.ReportConfig.CrystalViewer.Refresh()
                My.Forms.ReportConfig.Show()
            End If
        Else
            ' The answer is rounded with banker's rounding. For example, `"1.5"` and `"2.4"` both
            ' give 2 and open the viewer, while `"1"` prints `AppSettings.PrintCopies` copies.
            ' Cancel or non-numeric input gives 0, which matches no case, so nothing happens.
            Select Case Math.Round(Val(InputBox("" & AppSettings.PrintCopies & "", "", "", -1, -1)))
                Case 1
                    crystalReport.PrintToPrinter(CInt(CDbl(AppSettings.PrintCopies)), False, 0, 0)
                Case 2
                    My.Forms.ReportConfig.CrystalViewer.ReportSource = crystalReport
                    My.Forms.ReportConfig.CrystalViewer.Refresh()
                    My.Forms.ReportConfig.Show()
            End Select
        End If

        If exportToPdf And exportToPdf Then
            If Not Directory.Exists("") Then
                Directory.CreateDirectory(Application.StartupPath & "")
            End If
            ' The PDF name is built the same way as in the Stimulsoft branch.
            Dim pdfPath As String = Application.StartupPath & "" & _codeTextBox.Text & "" & documentNo & ""
            My.Forms.ReportConfig.CrystalViewer.ReportSource = crystalReport
            My.Forms.ReportConfig.CrystalViewer.Refresh()
            ' Exports the bound report to disk, whether or not it was printed or shown above.
            crystalReport.ExportToDisk(ExportFormatType.PortableDocFormat, pdfPath)
        End If
    End Sub

End Class

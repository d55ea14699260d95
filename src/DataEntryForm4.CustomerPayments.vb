' Shows a customer's ledger report in one of two reporting engines, keeps text-box totals in step
' with two detail grids, and saves a cash payment against the selected account. A save runs
' SaveRecord, then SaveDetailRows, then InsertPrimary, which first fills the voucher description
' through ParseTemplate. After that it posts a bulk payment, raises the customer's paid totals and
' stamps the newest payment row with a summary of the customer's dues. All of these share the
' form-level _sqlText and _template and read many text boxes through CDbl, so those boxes must
' hold numbers whenever these methods run.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary

Partial Public Class DataEntryForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compared with each Due row's LedgerID in SaveDetailRows to choose which of the three
    ''' DueRefNo entry formats that row gets.
    ''' </summary>
    Private _currentLedgerId As Integer
    ''' <summary>
    ''' These controls are created with the form; SaveRecord reads the date picker and the received
    ''' amount, ParseTemplate reads the received amount and the reference, and SumSecondGrid writes
    ''' the second grid's total.
    ''' </summary>
    Friend VoucherDatePicker As New System.Windows.Forms.DateTimePicker
    Friend Grid2TotalTextBox As New System.Windows.Forms.TextBox
    Friend ReceivedAmountTextBox As New System.Windows.Forms.TextBox
    Friend ReferenceTextBox As New System.Windows.Forms.TextBox

    ''' <summary>
    ''' Both branches build the same five datasets from the same five SQL texts. The Stimulsoft
    ''' branch passes the SQL to the report as variables and lets the report run it, while the
    ''' Crystal branch runs the queries here and hands the rows over in a typed dataset.
    ''' </summary>
    Public Sub PrintReport2(ByVal id As Integer, ByVal ReportName As String)
        ' The match is a substring test on the report file name, so any name containing this text
        ' uses the Stimulsoft engine.
        If ReportName.Contains("AuthorizedSalesMemo") Then
            Dim report As New StiReport
            ' The last nine characters of the startup path are cut off and "\UserManual\" is
            ' appended, so the report file must sit in that folder under what remains; a startup
            ' path shorter than nine characters makes Strings.Left throw.
            report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\UserManual\" & ReportName)
            report.Compile()
            ' Every SQL database in the compiled report is pointed at the application's connection
            ' string, so the report queries the same database as the rest of the program.
            For Each database As StiSqlDatabase In report.CompiledReport.Dictionary.Databases
                database.ConnectionString = AppSettings.ConnectionString
            Next
            report("UserName") = AppSettings.UserName
            report("ForYear") = "Year : " & AppSettings.FiscalYear
            ' These variables carry whole SELECT statements with the id inlined. The report must
            ' define variables with exactly these names.
            report("CreditAmount") = "Select '1' as SL,OpeningDate as Date,FarmerName as Particulars,'Credit' as Type,'Opening Balance' as Remarks,Amount as Credit,'0' as Debit,'0' as Discount,Amount+Vat-Discount as Net From Customer Where CustomerID=" & id
            ' CategoryLabel and TotalLabel are passed through CDbl, so each must hold a number or
            ' CDbl throws before the report is shown.
            report("CreditProduct") = "Select PaymentID,PaymentDate as Date,'' as No,'' as Particulars,'Credit Discount' as Type,'Discount" & CDbl(CategoryLabel.Text) & "' as Remarks,'0' as Credit,'' as Balance From PaymentDetail Where ReceiveID=" & id
            report("DiscountCreditProduct") = "Select PaymentID,PaymentDate as Date,'' as No,'' as Particulars,'Due Discount' as Credit,'Discount" & CDbl(TotalLabel.Text) & "' as Remarks,'0' as Debit,'0' as Credit From PaymentDetail Where ReceiveID=" & id
            report("DueAmount") = "Select Date,CrDueNo as No,FarmerName as Particulars,'Credit' as Type,'Credit Amount' as Remarks,ISNULL(TotalCr,0)+ISNULL(TotalCrVat,0)-TotalCrDiscount+ISNULL(TotalCrMovingCharge,0) as Credit From CreditDue Where FarmerName=" & CDbl(CategoryLabel.Text) & " and CustomerID=" & id
            report("DiscountCreditAmount") = "Select Date,DueNo as No,FarmerName as Particulars,'Debit' as Type,'Due Amount' as Remarks,ISNULL(TotalCr,0)-ISNULL(TotalCrDiscount,0)-ISNULL(PayAmount,0)+ISNULL(TotalCrVat,0)+ISNULL(TotalCrMovingCharge,0) as Debit  From Due Where FarmerName='Credit Memo' and Description=" & CDbl(TotalLabel.Text) & " and CustomerID=" & id
            report.Render(False)
            report.Dictionary.Synchronize()
            ' The viewer opens as an MDI child of the SessionInfo form; Exit Sub keeps the Crystal
            ' path below from also running.
            Dim viewerForm As New ReportViewerForm("", Nothing, "", False)
            viewerForm.Viewer.Report = report
            viewerForm.Viewer.Refresh()
            viewerForm.MdiParent = My.Forms.SessionInfo
            viewerForm.Show()
            Exit Sub
        End If

        Dim dtCreditAmount As DataSet = New DataSet
        Dim dtCreditProduct As DataSet = New DataSet
        Dim dtDiscountCreditProduct As DataSet = New DataSet
        Dim dtDiscountCreditAmount As DataSet = New DataSet
        Dim dtDueAmount As DataSet = New DataSet

        ' Rows are later copied by column position, so each SELECT must list its columns in the
        ' same order as the matching table in TypedDataSet.
        _sqlText = "Select '1' as SL,OpeningDate as Date,FarmerName as Particulars,'Credit' as Type,'Opening Balance' as Remarks,Amount as Credit,'0' as Debit,'0' as Discount,Amount+Vat-Discount as Net From Customer Where CustomerID=" & id
        DataAdapter.FillDataSet(_sqlText, dtCreditAmount)

        _sqlText = "Select PaymentID,PaymentDate as Date,'' as No,'' as Particulars,'Credit Discount' as Type,'Discount" & CDbl(CategoryLabel.Text) & "' as Remarks,'0' as Credit,'' as Balance From PaymentDetail Where ReceiveID=" & id
        DataAdapter.FillDataSet(_sqlText, dtCreditProduct)

        _sqlText = "Select PaymentID,PaymentDate as Date,'' as No,'' as Particulars,'Due Discount' as Credit,'Discount" & CDbl(TotalLabel.Text) & "' as Remarks,'0' as Debit,'0' as Credit From PaymentDetail Where ReceiveID=" & id
        DataAdapter.FillDataSet(_sqlText, dtDiscountCreditProduct)

        _sqlText = "Select Date,CrDueNo as No,FarmerName as Particulars,'Credit' as Type,'Credit Amount' as Remarks,ISNULL(TotalCr,0)+ISNULL(TotalCrVat,0)-TotalCrDiscount+ISNULL(TotalCrMovingCharge,0) as Credit From CreditDue Where FarmerName=" & CDbl(CategoryLabel.Text) & " and CustomerID=" & id
        DataAdapter.FillDataSet(_sqlText, dtDueAmount)

        _sqlText = "Select Date,DueNo as No,FarmerName as Particulars,'Debit' as Type,'Due Amount' as Remarks,ISNULL(TotalCr,0)-ISNULL(TotalCrDiscount,0)-ISNULL(PayAmount,0)+ISNULL(TotalCrVat,0)+ISNULL(TotalCrMovingCharge,0) as Debit  From Due Where FarmerName='Credit Memo' and Description=" & CDbl(TotalLabel.Text) & " and CustomerID=" & id
        DataAdapter.FillDataSet(_sqlText, dtDiscountCreditAmount)

        ' A fresh typed dataset starts with empty tables, so the i-th added row is also Rows(i) in
        ' the copy loops below.
        Dim dsReport As TypedDataSet = New TypedDataSet

        ' Rows.Add() with no values appends a blank row, which is then filled column by column.
        ' The target table must have at least as many columns as the query returns, or the index j
        ' fails. An empty result adds no rows.
        For i As Integer = 0 To dtCreditAmount.Tables(0).Rows.Count - 1
            dsReport.Tables("CreditAmount").Rows.Add()
            For j As Integer = 0 To dtCreditAmount.Tables(0).Columns.Count - 1
                dsReport.Tables("CreditAmount").Rows(i)(j) = dtCreditAmount.Tables(0).Rows(i)(j)
            Next
        Next

        For i As Integer = 0 To dtCreditProduct.Tables(0).Rows.Count - 1
            dsReport.Tables("CreditProduct").Rows.Add()
            For j As Integer = 0 To dtCreditProduct.Tables(0).Columns.Count - 1
                dsReport.Tables("CreditProduct").Rows(i)(j) = dtCreditProduct.Tables(0).Rows(i)(j)
            Next
        Next

        For i As Integer = 0 To dtDiscountCreditProduct.Tables(0).Rows.Count - 1
            dsReport.Tables("DiscountCreditProduct").Rows.Add()
            For j As Integer = 0 To dtDiscountCreditProduct.Tables(0).Columns.Count - 1
                dsReport.Tables("DiscountCreditProduct").Rows(i)(j) = dtDiscountCreditProduct.Tables(0).Rows(i)(j)
            Next
        Next

        For i As Integer = 0 To dtDueAmount.Tables(0).Rows.Count - 1
            dsReport.Tables("DueAmount").Rows.Add()
            For j As Integer = 0 To dtDueAmount.Tables(0).Columns.Count - 1
                dsReport.Tables("DueAmount").Rows(i)(j) = dtDueAmount.Tables(0).Rows(i)(j)
            Next
        Next

        For i As Integer = 0 To dtDiscountCreditAmount.Tables(0).Rows.Count - 1
            dsReport.Tables("DiscountCreditAmount").Rows.Add()
            For j As Integer = 0 To dtDiscountCreditAmount.Tables(0).Columns.Count - 1
                dsReport.Tables("DiscountCreditAmount").Rows(i)(j) = dtDiscountCreditAmount.Tables(0).Rows(i)(j)
            Next
        Next

        Dim crp As ReportDocument = New ReportDocument
        Dim param As ParameterValues
        Dim Paramvals As ParameterDiscreteValue

        ' The same path rule as in the Stimulsoft branch applies here.
        crp.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\UserManual\" & ReportName)
        crp.SetDataSource(dsReport)

        param = New ParameterValues
        Paramvals = New ParameterDiscreteValue

        Paramvals.Value = AppSettings.UserName

        ' The current values of the report's UserName parameter are cleared and replaced by the
        ' single value set above, so only the logged-in user name is passed.
        Dim CName As ParameterFieldDefinition = crp.DataDefinition.ParameterFields.Item("UserName")
        param = CName.CurrentValues
        param.Clear()
        param.Add(Paramvals)
        CName.ApplyCurrentValues(param)

        ' The report goes to the viewer on the shared ReportConfig form, so a later print replaces
        ' the report that form shows.
        My.Forms.ReportConfig.CrystalViewer.ReportSource = crp
        My.Forms.ReportConfig.CrystalViewer.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' Each step reads the box written by the step before it, so the order matters. Example: 100
    ''' and 20 give 120, adding a grid total of 30 gives 150, and a deduction of 10 leaves 140.
    ''' </summary>
    Public Sub UpdateFirstTotals()
        AmountBox.Text = CStr(CDbl(DescriptionTextBox.Text) + CDbl(SearchTextBox.Text))
        ' This total is formatted with AmountFormat and then parsed again on the next line, so any
        ' rounding done by the format carries into the last result.
        PriceTextBox.Text = Format(CDbl(AmountBox.Text) + CDbl(Grid2TotalTextBox.Text), AppSettings.AmountFormat)
        AddressTextBox.Text = CStr(CDbl(PriceTextBox.Text) - CDbl(TxtDeduction.Text))
    End Sub

    ''' <summary>
    ''' This follows the same three-step pattern as UpdateFirstTotals on a second set of boxes;
    ''' NoteTextBox receives the first grid's total from SumFirstGrid.
    ''' </summary>
    Public Sub UpdateSecondTotals()
        ExtraTextBox.Text = CStr(CDbl(TotalBox.Text) + CDbl(NoteTextBox.Text))
        DepthBox.Text = Format(CDbl(ExtraTextBox.Text) + CDbl(CityTextBox.Text), AppSettings.AmountFormat)
        Line2TextBox.Text = CStr(CDbl(DepthBox.Text) - CDbl(Line1TextBox.Text))
    End Sub

    ''' <summary>
    ''' Sums the Amount cell of every row in the first grid and feeds the total into the second set
    ''' of totals, not the first.
    ''' </summary>
    Private Sub SumFirstGrid(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim iRowCount As Integer = GridDetail1.Rows.Count - 1
        Dim iTotal As Double = 0

        For i As Integer = 0 To iRowCount
            ' A cell whose Value is Nothing adds 0 because CDbl(Nothing) is 0, but a DBNull or
            ' non-numeric value makes CDbl throw.
            iTotal = iTotal + CDbl(GridDetail1.Rows(i).Cells("Amount").Value)
        Next i

        NoteTextBox.Text = CStr(iTotal)
        UpdateSecondTotals()
    End Sub

    ''' <summary>
    ''' The mirror image of SumFirstGrid: the second grid's total drives UpdateFirstTotals.
    ''' </summary>
    Private Sub SumSecondGrid(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim iRowCount As Integer = GridDetail2.Rows.Count - 1
        Dim iTotal As Double = 0

        For i As Integer = 0 To iRowCount
            iTotal = iTotal + CDbl(GridDetail2.Rows(i).Cells("Amount").Value)
        Next i

        Grid2TotalTextBox.Text = CStr(iTotal)
        UpdateFirstTotals()
    End Sub

    ''' <summary>
    ''' Checks the input, checks the amount against the customer's outstanding due, and then saves
    ''' through SaveDetailRows before it resets and reloads the screen.
    ''' </summary>
    Private Sub SaveRecord(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If FilterComboBox.SelectedIndex = -1 Then
            MsgBox("Please select a Customer", MsgBoxStyle.Information)
            FilterComboBox.Focus()
            Exit Sub
        End If
        ' OrElse stops at a blank box, so CDbl never sees an empty string; an entry of 0 is also
        ' rejected.
        If Trim(FilterValueTextBox.Text) = "" OrElse CDbl(FilterValueTextBox.Text) = 0 Then
            MsgBox("Please input Amount", MsgBoxStyle.Information)
            FilterValueTextBox.Focus()
            Exit Sub
        End If
        If FilterComboBox.SelectedIndex = -1 And CDbl(FilterValueTextBox.Text) > 0 Then
            MsgBox("Please select a Customer", MsgBoxStyle.Information)
            FilterComboBox.Focus()
            Exit Sub
        End If
        ' The outstanding due is the current due plus the total due minus what has been paid and
        ' the less amount. The customer id comes from DateRangeLabel, which must hold a number.
        _sqlText = "Select CurrentDue+TotalDueAmount-PayAmount-LessAmount From Customer Where CustomerID=" & CDbl(DateRangeLabel.Text)
        AddressTextBox.Text = CStr(DataAdapter.ExecuteScalar(_sqlText))
        ' The due check runs only when TransactionAllow is "0". Example: with a due of 500, an
        ' entry of 600 is refused but 500 passes, because the test is strictly greater.
        If AppSettings.TransactionAllow = "0" Then
            If CDbl(FilterValueTextBox.Text) > CDbl(AddressTextBox.Text) Then
                MsgBox("Due amount is too high!", MsgBoxStyle.Information)
                FilterValueTextBox.Focus()
                Exit Sub
            End If
        End If
        Dim ParticularsIt As String = ""
        ' The voucher prefix and serial are both formatted with VoucherFormat. SaveDetailRows
        ' looks up the voucher by this exact text.
        ParticularsIt = "Voucher No : " & Format(AppSettings.VoucherPrefix, AppSettings.VoucherFormat) & " " & Format(AppSettings.VoucherSerial, AppSettings.VoucherFormat) & " Payment by cash"
        Dim CashBankLedgerID As Integer = CountMatchingRecords("Cash")
        ' A result of 0 means no cash ledger was found, and the save stops before anything is
        ' written.
        If CashBankLedgerID = 0 Then
            MsgBox("Cash or Bank is not selected, Please select", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' SaveDetailRows takes every amount it writes from FilterValueTextBox, so that box must
        ' still hold the entry at this point; it is cleared only afterwards.
        Call SaveDetailRows(CInt(CDbl(DateRangeLabel.Text)), CashBankLedgerID, ReceivedAmountTextBox.Text, ParticularsIt, Format(VoucherDatePicker.Value, AppSettings.DateFormat))
        MsgBox("Payment has been successfully saved", MsgBoxStyle.Information)
        FilterValueTextBox.Clear()
        FilterTextBox.Clear()
        ' This two-argument overload takes the default filter and the customer id and is a
        ' different method from this event handler.
        Call SaveRecord(AppSettings.DefaultFilter, CInt(CDbl(DateRangeLabel.Text)))
        _gridControl.Focus()
        Call LoadSelectedRecord()
    End Sub

    ''' <summary>
    ''' Resolves the selected account's ledger, posts a ledger entry, finds the row it just wrote,
    ''' posts the bulk payment, raises the customer's paid totals and then records a due summary on
    ''' the newest payment row.
    ''' </summary>
    Public Sub SaveDetailRows(ByVal iCustomer As Integer, ByVal AccountTo As Integer, ByVal iTotalPay As String, ByVal Particulars As String, ByVal PayDate As String)
        ' The combo's SelectedIndex is used as a row index into _detailDataSet, so the combo items
        ' must be in the same order as that table's rows.
        Dim ledgerType As Object = _detailDataSet.Tables(0).Rows(FilterComboBox.SelectedIndex)("LedgerType")
        Dim ledgerId As Integer = 0
        Dim categoryId As Integer = 0
        Dim accountId As Integer = 0

        ' Types 4 and 12 resolve the ledger through Customer, and type 13 resolves it through
        ' Supplier. Any other type leaves ledgerId, categoryId and accountId at 0, and the rest of
        ' the method still runs with those zeros.
        If ledgerType = 4 OrElse ledgerType = 12 Then
            _sqlText = "Select LedgerID From Customer Where CustomerID=" & FilterComboBox.SelectedValue
            ledgerId = CInt(DataAdapter.ExecuteScalar(_sqlText))
            categoryId = CInt(CategoryLabel.Text)
            accountId = CInt(FilterComboBox.SelectedValue)
        ElseIf ledgerType = 13 Then
            _sqlText = "Select LedgerID From Supplier Where SupplierID=" & FilterComboBox.SelectedValue
            ledgerId = CInt(DataAdapter.ExecuteScalar(_sqlText))
            categoryId = CInt(CategoryLabel.Text)
            accountId = CInt(FilterComboBox.SelectedValue)
        End If

        Dim voucherId As Integer = 0
        ' The voucher is matched on ledger, particulars text and fiscal year. If no row is found
        ' and the scalar comes back as Nothing, CInt turns it into voucher 0.
        _sqlText = "Select VoucherID From Voucher Where LedgerID=" & ledgerId & " and Particulars='" & QuoteSqlText(Particulars) & "' and ForYear=" & AppSettings.FiscalYear
        voucherId = CInt(DataAdapter.ExecuteScalar(_sqlText))
        ' InsertPrimary must run before the next lookup, because that lookup finds the detail row
        ' it has just written.
        InsertPrimary(ledgerId, accountId, categoryId, voucherId, iCustomer, PayDate)

        ' The new detail row is taken as the highest DetailID for this ledger, voucher and year on
        ' this machine and branch. These are the same PcName and UserName values that
        ' InsertPrimary writes, so the two must stay aligned.
        _sqlText = "Select Max(DetailID) From VoucherDetail Where LedgerID=" & ledgerId & " and VoucherID=" & voucherId & " and ForYear=" & AppSettings.FiscalYear & " and PcName='" & My.Computer.Name & "' and UserName='" & AppSettings.BranchCode & "'"
        Dim detailId As Integer = CInt(DataAdapter.ExecuteScalar(_sqlText))

        DataAdapter.CreateCommand("spAddBulkPayment", CommandKind.StoredProcedure)
        DataAdapter.AddParameter("@ReceiveID", SqlDataType.int, iCustomer, ParamDirection.Input, True)
        DataAdapter.AddParameter("@DetailID", SqlDataType.int, detailId, ParamDirection.Input, True)
        ' @CashBank receives the customer's or supplier's ledger resolved above, not the cash
        ' ledger passed in as AccountTo.
        DataAdapter.AddParameter("@CashBank", SqlDataType.int, ledgerId, ParamDirection.Input, True)
        DataAdapter.AddParameter("@ToID", SqlDataType.int, "0", ParamDirection.Input, True)
        DataAdapter.AddParameter("@Amount", SqlDataType.float, CDbl(FilterValueTextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@PaymentType", SqlDataType.varchar, "Cash", ParamDirection.Input, True)
        DataAdapter.AddParameter("@CommentText", SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.ExecuteCommand()

        ' ISNULL makes a customer with no earlier payments start from 0 before the amount is
        ' added.
        _sqlText = "Update Customer Set PayAmount=ISNULL(PayAmount,0)+" & CDbl(FilterValueTextBox.Text) & ",TotalPay=ISNULL(TotalPay,0)+" & CDbl(FilterValueTextBox.Text) & " Where CustomerID=" & iCustomer
        DataAdapter.ExecuteQuery(_sqlText)

        ' The payment row that receives the due summary is the highest PaymentID for this
        ' category, cash account and customer.
        _sqlText = "Select Max(PaymentID) From PaymentDetail Where CategoryID=" & CDbl(CategoryLabel.Text) & " and AccountID=" & AccountTo & " and ReceiveID=" & iCustomer
        Dim paymentId As Integer = CInt(DataAdapter.ExecuteScalar(_sqlText))

        Dim dsDue As DataSet = New DataSet
        ' Due rows are ordered by date, so the summary lists dues from oldest to newest.
        _sqlText = "Select * From Due Where CustomerID=" & iCustomer & " Order By Date"
        DataAdapter.FillDataSet(_sqlText, dsDue)

        Dim dueRefNo As String = ""
        ' Each row adds one entry that ends in ";", and entries after the first are also preceded
        ' by ",". Example: an unpaid D1 of 200 followed by D2 of 300 with 50 paid gives
        ' "D1:200;,D2:300:50;".
        For i As Integer = 0 To dsDue.Tables(0).Rows.Count - 1
            ' Rows on the current ledger are written as RefNo:Balance, which takes priority over
            ' the PayAmount checks below.
            If dsDue.Tables(0).Rows(i)("LedgerID") = _currentLedgerId Then
                If i = 0 Then
                    dueRefNo = dsDue.Tables(0).Rows(i)("RefNo") & ":" & dsDue.Tables(0).Rows(i)("Balance") & ";"
                Else
                    dueRefNo = dueRefNo & "," & dsDue.Tables(0).Rows(i)("RefNo") & ":" & dsDue.Tables(0).Rows(i)("Balance") & ";"
                End If
            ElseIf dsDue.Tables(0).Rows(i)("PayAmount") = 0 Then
                If i = 0 Then
                    dueRefNo = dsDue.Tables(0).Rows(i)("DueNo") & ":" & dsDue.Tables(0).Rows(i)("Amount") & ";"
                Else
                    dueRefNo = dueRefNo & "," & dsDue.Tables(0).Rows(i)("DueNo") & ":" & dsDue.Tables(0).Rows(i)("Balance") & ";"
                End If
            Else
                ' A partly or fully paid due records DueNo, Amount and PayAmount.
                If i = 0 Then
                    dueRefNo = dsDue.Tables(0).Rows(i)("DueNo") & ":" & dsDue.Tables(0).Rows(i)("Amount") & ":" & dsDue.Tables(0).Rows(i)("PayAmount") & ";"
                Else
                    dueRefNo = dueRefNo & "," & dsDue.Tables(0).Rows(i)("DueNo") & ":" & dsDue.Tables(0).Rows(i)("Amount") & ":" & dsDue.Tables(0).Rows(i)("PayAmount") & ";"
                End If
            End If
        Next

        ' The summary is quoted before it is placed in the SQL literal, because RefNo and DueNo
        ' values may contain apostrophes.
        _sqlText = "Update PaymentDetail Set DueRefNo='" & QuoteSqlText(dueRefNo) & "' Where PaymentID=" & paymentId
        DataAdapter.ExecuteQuery(_sqlText)
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a SQL string literal, for example it's
    ''' becomes it''s. Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function QuoteSqlText(ByVal value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Return value.Replace("'", "''")
    End Function

    Public Sub ParseTemplate()
        ' The template is reloaded from settings on every call, so values filled in by an earlier
        ' call never carry over.
        _template = AppSettings.VoucherTemplate
        ' The loop ends when no "{" is left after the text already filled in. A tag is filled
        ' only if it is one of the five below; any other brace tag is left as it is.
        Dim pos As Integer = 0
        While _template.IndexOf("{", pos) >= 0
            Dim start As Integer = _template.IndexOf("{", pos)
            _template.Substring(start + 1, _template.IndexOf("}", start) - start - 1)
            ' Takes the first "{" not yet filled and the first "}" after it, so every "{" needs a
            ' "}" after it. Example: for "Paid {Amount} by {Name}" the first
            ' pass yields "{Amount}".
            Dim tag As String = _template.Substring(start, _template.IndexOf("}", start) - start + 1)
            ' Only this occurrence is filled, so a tag used twice is filled on a later
            ' pass.
            Dim value As String = tag
            ' String.Equals is an ordinal, case-sensitive comparison, so a tag such as "{amount}"
            ' is not filled.
            If tag.Equals("{Amount}") Then
                ' The amount passes through CDbl and CStr, so "1500.50" is inserted as "1500.5",
                ' and a non-numeric box makes CDbl throw.
                value = CStr(CDbl(ReceivedAmountTextBox.Text))
            ElseIf tag.Equals("{Contact}") Then
                value = Trim(ContactTextBox.Text)
            ElseIf tag.Equals("{Reference}") Then
                value = Trim(ReferenceTextBox.Text)
            ElseIf tag.Equals("{Name}") Then
                value = Trim(NameBox.Text)
            ElseIf tag.Equals("{Discount}") Then
                value = Trim(DiscountBox.Text)
            End If
            ' The text before the tag, the value and the text after the tag are joined back
            ' together, so only this occurrence changes.
            _template = _template.Substring(0, start) & value & _template.Substring(start + tag.Length)
            ' Scanning resumes after the inserted text, so braces typed into the boxes stay as
            ' they are.
            pos = start + value.Length
        End While
    End Sub

    ''' <summary>
    ''' Writes one ledger entry for a payment through spAddLedgerEntry. It calls ParseTemplate first
    ''' so that _template holds the filled-in text used as the description.
    ''' </summary>
    Public Sub InsertPrimary(ByVal ledgerId As Integer, ByVal accountId As Integer, ByVal categoryId As Integer, ByVal voucherId As Integer, ByVal receiveId As Integer, ByVal PayDate As String)
        ParseTemplate()
        DataAdapter.CreateCommand("spAddLedgerEntry", CommandKind.StoredProcedure)
        DataAdapter.AddParameter("@Date", SqlDataType.DateTime, PayDate, ParamDirection.Input, True)
        DataAdapter.AddParameter("@PostDate", SqlDataType.DateTime, PayDate, ParamDirection.Input, True)
        DataAdapter.AddParameter("@LedgerID", SqlDataType.int, ledgerId, ParamDirection.Input, True)
        DataAdapter.AddParameter("@VoucherID", SqlDataType.int, voucherId, ParamDirection.Input, True)
        DataAdapter.AddParameter("@ProductID", SqlDataType.int, 0, ParamDirection.Input, True)
        ' Debit, Amount and Total all come from FilterValueTextBox, and Credit is sent as 0, so
        ' the entry records the payment on the debit side only.
        DataAdapter.AddParameter("@Debit", SqlDataType.float, CDbl(FilterValueTextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@AccountID", SqlDataType.int, accountId, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Amount", SqlDataType.float, CDbl(FilterValueTextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@CategoryID", SqlDataType.int, categoryId, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Description", SqlDataType.varchar, _template, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Remarks", SqlDataType.varchar, Trim(FilterTextBox.Text), ParamDirection.Input, True)
        ' The voucher id is also sent as the reference number, passed as text.
        DataAdapter.AddParameter("@RefNo", SqlDataType.varchar, voucherId, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Quantity", SqlDataType.int, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@ReceiveID", SqlDataType.int, receiveId, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Type", SqlDataType.varchar, "Payment", ParamDirection.Input, True)
        DataAdapter.AddParameter("@Total", SqlDataType.float, CDbl(FilterValueTextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@Discount", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Vat", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Unit", SqlDataType.varchar, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@StockIn", SqlDataType.int, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@StockOut", SqlDataType.int, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Comment", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' In Auto mode the entry is approved at once and dated with the payment date; in any other
        ' mode it stays Pending with no approval date.
        If AppSettings.ApprovalMode = "Auto" Then
            DataAdapter.AddParameter("@Status", SqlDataType.varchar, "Approved", ParamDirection.Input, True)
            DataAdapter.AddParameter("@ApproveDate", SqlDataType.DateTime, PayDate, ParamDirection.Input, True)
        Else
            DataAdapter.AddParameter("@Status", SqlDataType.varchar, "Pending", ParamDirection.Input, True)
            DataAdapter.AddParameter("@ApproveDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        DataAdapter.AddParameter("@PcName", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The entry time is sent as text in the configured date format plus 24-hour time, so the
        ' database must be able to read that format as a date.
        DataAdapter.AddParameter("@EntryDate", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        ' The branch code goes into the UserName column; SaveDetailRows filters on this value to
        ' find the row again.
        DataAdapter.AddParameter("@UserName", SqlDataType.varchar, AppSettings.BranchCode, ParamDirection.Input, True)
        DataAdapter.AddParameter("@BankName", SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.AddParameter("@ChequeNo", SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.AddParameter("@ForYear", SqlDataType.int, AppSettings.FiscalYear, ParamDirection.Input, True)
        DataAdapter.AddParameter("@EntryType", SqlDataType.varchar, "Payment", ParamDirection.Input, True)
        DataAdapter.AddParameter("@Credit", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Note", SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' The stock-side counterpart of InsertPrimary. It calls spAddStockEntry with the same
    ''' parameter layout, but its amounts come from QuantityBox, its remarks from SecondaryTextBox,
    ''' and receiveId is sent as the supplier.
    ''' </summary>
    Public Sub InsertSecondary(ByVal ledgerId As Integer, ByVal accountId As Integer, ByVal categoryId As Integer, ByVal voucherId As Integer, ByVal receiveId As Integer, ByVal PayDate As String)
        ParseTemplate()
        DataAdapter.CreateCommand("spAddStockEntry", CommandKind.StoredProcedure)
        DataAdapter.AddParameter("@Date", SqlDataType.DateTime, PayDate, ParamDirection.Input, True)
        DataAdapter.AddParameter("@PostDate", SqlDataType.DateTime, PayDate, ParamDirection.Input, True)
        DataAdapter.AddParameter("@CashBank", SqlDataType.int, ledgerId, ParamDirection.Input, True)
        DataAdapter.AddParameter("@VoucherID", SqlDataType.int, voucherId, ParamDirection.Input, True)
        DataAdapter.AddParameter("@ProductID", SqlDataType.int, 0, ParamDirection.Input, True)
        ' Debit, Amount and Total all come from QuantityBox, so that box must hold a number or
        ' CDbl throws before the command runs.
        DataAdapter.AddParameter("@Debit", SqlDataType.float, CDbl(QuantityBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@AccountID", SqlDataType.int, accountId, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Amount", SqlDataType.float, CDbl(QuantityBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@CategoryID", SqlDataType.int, categoryId, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Description", SqlDataType.varchar, _template, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Remarks", SqlDataType.varchar, Trim(SecondaryTextBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@RefNo", SqlDataType.varchar, voucherId, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Quantity", SqlDataType.int, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@SupplierID", SqlDataType.int, receiveId, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Type", SqlDataType.varchar, "Receive", ParamDirection.Input, True)
        DataAdapter.AddParameter("@Total", SqlDataType.float, CDbl(QuantityBox.Text), ParamDirection.Input, True)
        DataAdapter.AddParameter("@Discount", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Vat", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Unit", SqlDataType.varchar, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@StockIn", SqlDataType.int, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@StockOut", SqlDataType.int, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Comment", SqlDataType.varchar, "", ParamDirection.Input, True)
        If AppSettings.ApprovalMode = "Auto" Then
            DataAdapter.AddParameter("@Status", SqlDataType.varchar, "Approved", ParamDirection.Input, True)
            DataAdapter.AddParameter("@ApproveDate", SqlDataType.DateTime, PayDate, ParamDirection.Input, True)
        Else
            DataAdapter.AddParameter("@Status", SqlDataType.varchar, "Pending", ParamDirection.Input, True)
            DataAdapter.AddParameter("@ApproveDate", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        DataAdapter.AddParameter("@PcName", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        DataAdapter.AddParameter("@EntryDate", SqlDataType.DateTime, Date.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        DataAdapter.AddParameter("@UserName", SqlDataType.varchar, AppSettings.BranchCode, ParamDirection.Input, True)
        DataAdapter.AddParameter("@BankName", SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.AddParameter("@ChequeNo", SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.AddParameter("@ForYear", SqlDataType.int, AppSettings.FiscalYear, ParamDirection.Input, True)
        ' The entry type is Stock and the type is Receive, which sets these entries apart from the
        ' Payment entries written by InsertPrimary.
        DataAdapter.AddParameter("@EntryType", SqlDataType.varchar, "Stock", ParamDirection.Input, True)
        DataAdapter.AddParameter("@Credit", SqlDataType.float, 0, ParamDirection.Input, True)
        DataAdapter.AddParameter("@Note", SqlDataType.varchar, "", ParamDirection.Input, True)
        DataAdapter.ExecuteCommand()
    End Sub
End Class

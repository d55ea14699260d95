' Records payments against an indent transaction header and prints indent and payment reports.
' Reports use Stimulsoft when the report file name contains "Stimul" and Crystal Reports
' otherwise. Saving runs SaveClick, which checks the inputs and the stored balance, then
' SaveRecord, which resolves the account from the selected lookup row, calls InsertPayment (which
' first fills the description template through ReplaceTokens), posts the indent payment, updates
' the header totals and rewrites the payment detail text. The methods share _commandText,
' _dataAccess and _queryTemplate, and read the current header key from the numeric text of
' _titleLabel.
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Stimulsoft.Report

Partial Public Class DataEntryForm7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the outgoing-indent report for one indent key. A name containing "Stimul" leaves data
    ''' loading to the Stimulsoft report itself. Any other name gets a Crystal report fed from three
    ''' stored-procedure results copied into a TypedDataSet.
    ''' </summary>
    Public Sub PrintReport(ByVal kodeindentkeluar As Integer, ByVal JudulRpt As String)
        Dim dbx1, dbx2, dbx3 As DataSet
        Dim ci As TypedDataSet
        Dim jumrow, jumrow1, jumrow2 As Integer
        Dim TheReportV2 As ReportDocument
        Dim TheValues As ParameterValues
        Dim ParamDV As ParameterDiscreteValue

        If JudulRpt.Contains("Stimul") Then
            Dim StimReport As StiReport = New StiReport
            ' The base folder is the startup path with its last nine characters cut off; a startup
            ' path of C:\App\bin\Debug gives C:\App\, so the file is read from
            ' C:\App\Transport\TransportManagement\ plus the report name.
            StimReport.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Transport\TransportManagement\" & JudulRpt)
            StimReport.Compile()
            ' Every SQL database the compiled report defines is pointed at the application's
            ' connection string, so the report queries the same database as the form.
            For Each db As Stimulsoft.Report.Dictionary.StiSqlDatabase In StimReport.CompiledReport.Dictionary.Databases
                db.ConnectionString = AppSettings.Conn_String
            Next
            StimReport.Item("BranchName") = AppSettings.Branch_Name
            StimReport.Item("BranchCode") = "Cabang : " & AppSettings.Branch_Id
            StimReport.Item("Judul") = "INDENT KELUAR No. " & kodeindentkeluar
            ' The report receives SQL text rather than data; both variables call sp_GetTransOut
            ' with the numeric region value, the mode 'ENT1' or 'BASE', and the indent key, so
            ' region 3 and key 15 give "sp_GetTransOut 3,'ENT1',15".
            StimReport.Item("SqlTransOut") = "sp_GetTransOut " & Val(RegionLookup.EditValue) & ",'ENT1'," & kodeindentkeluar
            StimReport.Item("SqlTransBase") = "sp_GetTransOut " & Val(RegionLookup.EditValue) & ",'BASE'," & kodeindentkeluar
            StimReport.Render(False)
            StimReport.Dictionary.Synchronize()
            Dim HalamanReport As New ReportViewerForm("", Nothing, "", False)
            HalamanReport.StimulusSatu.Report = StimReport
            HalamanReport.StimulusSatu.Refresh()
            HalamanReport.MdiParent = My.Forms.SessionInfo
            HalamanReport.Show()
            ' Leaving here keeps the Crystal path below from also running for a Stimulsoft report.
            Exit Sub
        End If

        dbx1 = New DataSet
        dbx2 = New DataSet
        dbx3 = New DataSet
        ' These are the same procedure calls the Stimulsoft path hands to its report, plus the
        ' header query, each filling its own DataSet.
        _commandText = "sp_TtransIndentKeluar " & kodeindentkeluar
        _dataAccess.FillDataSet(_commandText, dbx1)

        _commandText = "sp_GetTransOut " & Val(RegionLookup.EditValue) & ",'ENT1'," & kodeindentkeluar
        _dataAccess.FillDataSet(_commandText, dbx2)

        _commandText = "sp_GetTransOut " & Val(RegionLookup.EditValue) & ",'BASE'," & kodeindentkeluar
        _dataAccess.FillDataSet(_commandText, dbx3)

        ' A new TypedDataSet starts with empty tables, so row index i of each target table lines
        ' up with row i of the source table.
        ci = New TypedDataSet

        ' Rows are copied by column position, not by name, so the procedure's column order must
        ' match the order of the typed table's columns; a count of 0 rows gives an upper bound of
        ' -1 and the loop does not run.
        jumrow = dbx1.Tables(0).Rows.Count - 1
        For i As Integer = 0 To jumrow
            ci.Tables("IndentKeluarHdr").Rows.Add()
            For j As Integer = 0 To dbx1.Tables(0).Columns.Count - 1
                ci.Tables("IndentKeluarHdr").Rows(i)(j) = dbx1.Tables(0).Rows(i)(j)
            Next
        Next

        jumrow1 = dbx2.Tables(0).Rows.Count - 1
        For i As Integer = 0 To jumrow1
            ci.Tables("TransOutEnt").Rows.Add()
            For j As Integer = 0 To dbx2.Tables(0).Columns.Count - 1
                ci.Tables("TransOutEnt").Rows(i)(j) = dbx2.Tables(0).Rows(i)(j)
            Next
        Next

        jumrow2 = dbx3.Tables(0).Rows.Count - 1
        For i As Integer = 0 To jumrow2
            ci.Tables("TransOutBase").Rows.Add()
            For j As Integer = 0 To dbx3.Tables(0).Columns.Count - 1
                ci.Tables("TransOutBase").Rows(i)(j) = dbx3.Tables(0).Rows(i)(j)
            Next
        Next

        TheReportV2 = New ReportDocument
        TheReportV2.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Transport\TransportManagement\" & JudulRpt)
        TheReportV2.SetDataSource(ci)

        TheValues = New ParameterValues
        ParamDV = New ParameterDiscreteValue
        ParamDV.Value = AppSettings.Branch_Name
        ' Fetches the parameter's current values, clears them and applies a single discrete value;
        ' the same sequence is repeated for each parameter in ExportReport.
        Dim Param As ParameterFieldDefinition = TheReportV2.DataDefinition.ParameterFields("BranchName")
        TheValues = Param.CurrentValues
        TheValues.Clear()
        TheValues.Add(ParamDV)
        Param.ApplyCurrentValues(TheValues)

        ' The shared ReportConfig form is reused as the viewer, so a second call replaces the
        ' report it is showing.
        My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = TheReportV2
        My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' Adds seven amount boxes into SeventhDetailTextBox and sets BalanceTextBox to that total
    ''' minus EighthDetailTextBox. Val turns empty or non-numeric text into 0, so blank boxes count
    ''' as nothing; boxes holding 100, 50 and 25 with the rest blank and 30 in EighthDetailTextBox
    ''' give a total of 175 and a balance of 145.
    ''' </summary>
    Public Sub RecalculateTotals()
        SeventhDetailTextBox.Text = Format(Val(ItemSixTextBox.Text) + Val(FifthDetailTextBox.Text) + Val(ItemSevenTextBox.Text) + _
            Val(FourthDetailTextBox.Text) + Val(DiscountTextBox.Text) + Val(ItemTwoTextBox.Text) + Val(FirstDetailTextBox.Text), AppSettings.Number_Format)
        BalanceTextBox.Text = CStr(Val(SeventhDetailTextBox.Text) - Val(EighthDetailTextBox.Text))
    End Sub

    ''' <summary>
    ''' Returns the StatusKey for a StatusCode, with single quotes doubled so a code such as O'B
    ''' stays inside the SQL literal. SaveClick treats a result of 0 as a missing code.
    ''' </summary>
    Public Function LookupId(ByVal code As String) As Integer
        _commandText = "select StatusKey from Status where StatusCode = '" & Replace(code, "'", "''") & "'"
        Return CInt(_dataAccess.ExecuteScalar(_commandText))
    End Function

    ''' <summary>
    ''' Saves one payment for the header whose key is in _titleLabel. The steps stop at the first
    ''' failed check: a status must be chosen, the amount must be non-zero, and, when Check_Balance
    ''' is "Y", the amount may not exceed the header's stored Sisa.
    ''' </summary>
    Private Sub SaveClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If StatusComboBox.SelectedIndex = -1 Then
            MsgBox("Status belum dipilih", MsgBoxStyle.Information)
            StatusComboBox.Focus()
            Exit Sub
        End If
        If Val(AmountTextBox.Text) = 0 Then
            MsgBox("Jumlah belum diisi", MsgBoxStyle.Information)
            AmountTextBox.Focus()
            Exit Sub
        End If
        If StatusComboBox.SelectedIndex = -1 And Val(AmountTextBox.Text) > 0 Then
            MsgBox("Status belum dipilih", MsgBoxStyle.Information)
            StatusComboBox.Focus()
            Exit Sub
        End If

        ' The balance box is overwritten with the stored Sisa before the comparison, so the check
        ' uses the database value rather than anything typed or computed on the form.
        _commandText = "select Sisa from TransactionIndentHdr where transactionindenthdrkey = " & Val(_titleLabel.Text)
        BalanceTextBox.Text = CStr(_dataAccess.ExecuteScalar(_commandText))
        If AppSettings.Check_Balance = "Y" AndAlso Val(AmountTextBox.Text) > Val(BalanceTextBox.Text) Then
            MsgBox("Jumlah melebihi saldo", MsgBoxStyle.Information)
            AmountTextBox.Focus()
            Exit Sub
        End If

        Dim periode As String = ""
        ' Builds a BETWEEN clause covering the configured period, in the form "between 'start' and
        ' 'end'"; SaveRecord appends it after PaymentDate when looking up an existing payment.
        periode = "between '" & Format(AppSettings.Period_Start, AppSettings.Period_Format) & "' and '" & Format(AppSettings.Period_End, AppSettings.Period_Format) & "'"
        Dim statusId As Integer = LookupId("PEMBAYARAN")
        If statusId = 0 Then
            MsgBox("Kode pembayaran tidak ditemukan", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' After a successful save the amount and note are cleared and the grid is reloaded for the
        ' same header, so the next entry starts empty and the grid shows the new payment.
        SaveRecord(CInt(Val(_titleLabel.Text)), statusId, CodeTextBox.Text, periode, Format(DatePicker.Value, AppSettings.Date_Format))
        MsgBox("Data berhasil disimpan", MsgBoxStyle.Information)
        AmountTextBox.Clear()
        NoteTextBox.Clear()
        RefreshGridData(AppSettings.DefaultFilter, CStr(Val(_titleLabel.Text)))
        MainGrid.Focus()
        LoadSelectedRow()
    End Sub

    ''' <summary>
    ''' Writes one indent payment and brings the header and its payment detail into line with it.
    ''' The order matters: the payment is inserted first, then the journal key is read, then
    ''' sp_InsertIndentPayment posts the payment with that key, and only then are the header totals
    ''' and the detail description updated.
    ''' </summary>
    Public Sub SaveRecord(ByVal headerId As Integer, ByVal statusId As Integer, ByVal code As String, ByVal period As String, ByVal transDate As String)
        ' The type comes from the _lookupData row at the combo's selected index, so that table's
        ' rows must be in the same order as the combo items.
        Dim itemType As Object = _lookupData.Tables(0).Rows(StatusComboBox.SelectedIndex)("Tipe")
        Dim accountId As Integer = 0
        Dim regionId As Integer = 0
        Dim statusValue As Integer = 0

        ' Types 4 and 12 take the account from Supplier and type 13 from Customer, both keyed by
        ' the combo's selected value; any other type leaves the account, region and status value
        ' at 0 and the steps below still run with those zeros.
        If itemType = 4 OrElse itemType = 12 Then
            _commandText = "select AccountKey from Supplier where SupplierKey = " & StatusComboBox.SelectedValue
            accountId = CInt(_dataAccess.ExecuteScalar(_commandText))
            regionId = CInt(RegionLookup.EditValue)
            statusValue = CInt(StatusComboBox.SelectedValue)
        ElseIf itemType = 13 Then
            _commandText = "select AccountKey from Customer where CustomerKey = " & StatusComboBox.SelectedValue
            accountId = CInt(_dataAccess.ExecuteScalar(_commandText))
            regionId = CInt(RegionLookup.EditValue)
            statusValue = CInt(StatusComboBox.SelectedValue)
        End If

        Dim paymentId As Integer = 0
        ' Looks for a payment already recorded for this account and branch inside the configured
        ' period; the key found, or 0, is passed on as the payment id.
        _commandText = "select PaymentKey from Payment where AccountKey = " & accountId & " and PaymentDate " & period & " and BranchKey = " & AppSettings.Branch_Id
        paymentId = CInt(_dataAccess.ExecuteScalar(_commandText))
        InsertPayment(accountId, statusValue, regionId, paymentId, headerId, transDate)

        ' Selecting the highest JournalKey for this account, payment, branch, computer name and
        ' user name ties the indent payment to the latest matching journal row. This runs after
        ' InsertPayment, so rows that procedure writes are included.
        _commandText = "select max(JournalKey) from Journal where AccountKey = " & accountId & " and PaymentKey = " & paymentId & _
            " and BranchKey = " & AppSettings.Branch_Id & " and ComputerName = '" & My.Computer.Name & _
            "' and UserName = '" & Replace(AppSettings.User_Name, "'", "''") & "'"
        Dim journalId As Integer = CInt(_dataAccess.ExecuteScalar(_commandText))

        _dataAccess.SetCommand("sp_InsertIndentPayment", CommandKind.StoredProcedure)
        _dataAccess.AddParameter("@IndentHdrKey", SqlDataType.int, headerId, ParamDirection.Input, True)
        _dataAccess.AddParameter("@JournalKey", SqlDataType.int, journalId, ParamDirection.Input, True)
        _dataAccess.AddParameter("@AccountKey", SqlDataType.int, accountId, ParamDirection.Input, True)
        ' The status is always sent as "1" and the source as "IND" here, whatever status was
        ' chosen on the form.
        _dataAccess.AddParameter("@StatusKey", SqlDataType.int, "1", ParamDirection.Input, True)
        _dataAccess.AddParameter("@Amount", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@Source", SqlDataType.varchar, "IND", ParamDirection.Input, True)
        _dataAccess.AddParameter("@Remark", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.ExecuteCommand()

        Dim hasil As Double
        ' Each recalculation function is run by selecting it; they run in this fixed order, before
        ' the header totals are updated below.
        _commandText = "select dbo.fn_RecalcIndent(" & headerId & ")"
        hasil = CDbl(_dataAccess.ExecuteScalar(_commandText))
        _commandText = "select dbo.fn_RecalcIndentQty(" & headerId & ")"
        hasil = CDbl(_dataAccess.ExecuteScalar(_commandText))
        _commandText = "select dbo.fn_RecalcIndentPayment(" & headerId & ")"
        hasil = CDbl(_dataAccess.ExecuteScalar(_commandText))

        ' Moves the amount from the remaining balance to the paid total; with Sisa 500, Dibayar
        ' 100 and an amount of 200, the header ends at Sisa 300 and Dibayar 300.
        _commandText = "update TransactionIndentHdr set Dibayar = Dibayar + " & Val(AmountTextBox.Text) & ", Sisa = Sisa - " & Val(AmountTextBox.Text) & _
            " where transactionindenthdrkey = " & headerId
        _dataAccess.ExecuteNonQuery(_commandText)

        ' Finds the payment detail row for this region, payment status and header; the description
        ' built below is written to that row.
        _commandText = "select DetailKey from PaymentDetail where RegionKey = " & Val(RegionLookup.EditValue) & " and StatusKey = " & statusId & " and IndentHdrKey = " & headerId
        Dim detailId As Integer = CInt(_dataAccess.ExecuteScalar(_commandText))

        Dim dsDetail As DataSet = New DataSet
        _commandText = "select * from TransactionIndentDtlOut where transactionindenthdr = " & headerId & " order by NamaBarang"
        _dataAccess.FillDataSet(_commandText, dsDetail)

        Dim updateText As String = ""
        ' Builds a comma-separated description of the outgoing items in NamaBarang order: rows
        ' whose Status equals _activeStatus read "name : unit (aktif)", rows with Quantity 0 read
        ' "name : unit (habis)", and others read "name : price x qty pcs". The first row uses " :
        ' " before the price and later rows use " @ ", so items A (active, box), B (qty 0, kg) and
        ' C (price 5000, qty 3) give "A : box (aktif), B : kg (habis), C @ 5000 x 3 pcs".
        For i As Integer = 0 To dsDetail.Tables(0).Rows.Count - 1
            If dsDetail.Tables(0).Rows(i)("Status") = _activeStatus Then
                If i = 0 Then
                    updateText = dsDetail.Tables(0).Rows(i)("NamaBarang") & " : " & dsDetail.Tables(0).Rows(i)("Satuan") & " (aktif)"
                Else
                    updateText = updateText & ", " & dsDetail.Tables(0).Rows(i)("NamaBarang") & " : " & dsDetail.Tables(0).Rows(i)("Satuan") & " (aktif)"
                End If
            ElseIf dsDetail.Tables(0).Rows(i)("Quantity") = 0 Then
                If i = 0 Then
                    updateText = dsDetail.Tables(0).Rows(i)("NamaBarang") & " : " & dsDetail.Tables(0).Rows(i)("Satuan") & " (habis)"
                Else
                    updateText = updateText & ", " & dsDetail.Tables(0).Rows(i)("NamaBarang") & " : " & dsDetail.Tables(0).Rows(i)("Satuan") & " (habis)"
                End If
            Else
                If i = 0 Then
                    updateText = dsDetail.Tables(0).Rows(i)("NamaBarang") & " : " & dsDetail.Tables(0).Rows(i)("Harga") & " x " & dsDetail.Tables(0).Rows(i)("Quantity") & " pcs"
                Else
                    updateText = updateText & ", " & dsDetail.Tables(0).Rows(i)("NamaBarang") & " @ " & dsDetail.Tables(0).Rows(i)("Harga") & " x " & dsDetail.Tables(0).Rows(i)("Quantity") & " pcs"
                End If
            End If
        Next

        ' Single quotes in item names are doubled so the text stays inside the SQL literal; with
        ' no detail rows the description is set to an empty string.
        _commandText = "update PaymentDetail set Keterangan = '" & Replace(updateText, "'", "''") & "' where DetailKey = " & detailId
        _dataAccess.ExecuteNonQuery(_commandText)
    End Sub

    ''' <summary>
    ''' Rebuilds _queryTemplate from Description_Template on every call, so placeholders filled by
    ''' an earlier save do not carry over. For code "A1" and the template "Bayar {KODE} {X}
    ''' {KELAS}", the result is "Bayar A1 {X}" followed by the trimmed class text.
    ''' </summary>
    Public Sub ReplaceTokens()
        _queryTemplate = AppSettings.Description_Template
        Dim searchFrom As Integer = 0
        While _queryTemplate.IndexOf("{", searchFrom) >= 0
            ' The token runs from the next "{" to the "}" after it. {KODE}, {KELAS} and {CUSTOMER}
            ' are filled in; any other token, and the text filled in, are passed over.
            Dim openAt As Integer = _queryTemplate.IndexOf("{", searchFrom)
            Dim closeAt As Integer = _queryTemplate.IndexOf("}", openAt)
            ' A "{" with no later "}" ends the scan and leaves the rest of the template as it is.
            If closeAt < 0 Then Exit While
            Dim token As String = _queryTemplate.Substring(openAt, closeAt - openAt + 1)
            Dim value As String = Nothing
            If token.Equals("{KODE}") Then
                value = Trim(CodeTextBox.Text)
            ElseIf token.Equals("{KELAS}") Then
                value = Trim(ClassLookUp.Text)
            ElseIf token.Equals("{CUSTOMER}") Then
                value = Trim(CustomerLookup.Text)
            End If
            If value Is Nothing Then
                searchFrom = openAt + 1
            Else
                _queryTemplate = _queryTemplate.Remove(openAt, token.Length).Insert(openAt, value)
                ' The search resumes after the inserted text, so a value that itself contains
                ' braces is not scanned again.
                searchFrom = openAt + value.Length
            End If
        End While
    End Sub

    Public Sub InsertPayment(ByVal accountId As Integer, ByVal statusValue As Integer, ByVal regionId As Integer, ByVal paymentId As Integer, ByVal headerId As Integer, ByVal transDate As String)
        ReplaceTokens()
        _dataAccess.SetCommand("sp_InsertPayment", CommandKind.StoredProcedure)
        _dataAccess.AddParameter("@TransDate", SqlDataType.DateTime, transDate, ParamDirection.Input, True)
        _dataAccess.AddParameter("@DueDate", SqlDataType.DateTime, transDate, ParamDirection.Input, True)
        _dataAccess.AddParameter("@AccountId", SqlDataType.int, accountId, ParamDirection.Input, True)
        _dataAccess.AddParameter("@PaymentId", SqlDataType.int, paymentId, ParamDirection.Input, True)
        _dataAccess.AddParameter("@RefId", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Amount", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@StatusId", SqlDataType.int, statusValue, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Total", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@RegionId", SqlDataType.int, regionId, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Description", SqlDataType.varchar, _queryTemplate, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Note", SqlDataType.varchar, Trim(NoteTextBox.Text), ParamDirection.Input, True)
        ' The payment number parameter receives the payment id found in SaveRecord, passed as
        ' text.
        _dataAccess.AddParameter("@PaymentNo", SqlDataType.varchar, paymentId, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Posted", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@HeaderId", SqlDataType.int, headerId, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Type", SqlDataType.varchar, "K", ParamDirection.Input, True)
        _dataAccess.AddParameter("@Balance", SqlDataType.float, Val(AmountTextBox.Text), ParamDirection.Input, True)
        _dataAccess.AddParameter("@Discount", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Tax", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Reference", SqlDataType.varchar, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Printed", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Void", SqlDataType.int, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Remark", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' With Auto_Approve set to "Y" the payment is stored as Approved, dated on the transaction
        ' date; otherwise it is Pending with a null approval date.
        If AppSettings.Auto_Approve = "Y" Then
            _dataAccess.AddParameter("@ApprovalStatus", SqlDataType.varchar, "Approved", ParamDirection.Input, True)
            _dataAccess.AddParameter("@ApprovalDate", SqlDataType.DateTime, transDate, ParamDirection.Input, True)
        Else
            _dataAccess.AddParameter("@ApprovalStatus", SqlDataType.varchar, "Pending", ParamDirection.Input, True)
            _dataAccess.AddParameter("@ApprovalDate", SqlDataType.DateTime, System.DBNull.Value, ParamDirection.Input, True)
        End If
        _dataAccess.AddParameter("@ComputerName", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The insert time is sent as text built from Date_Format plus a 24-hour time, so the
        ' database has to parse that format as a date and time.
        _dataAccess.AddParameter("@TimeInserted", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.Date_Format & " HH:mm:ss"), ParamDirection.Input, True)
        _dataAccess.AddParameter("@UserName", SqlDataType.varchar, AppSettings.User_Name, ParamDirection.Input, True)
        _dataAccess.AddParameter("@EditedBy", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@EditedTime", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.AddParameter("@BranchId", SqlDataType.int, AppSettings.Branch_Id, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Source", SqlDataType.varchar, "IND", ParamDirection.Input, True)
        _dataAccess.AddParameter("@Rate", SqlDataType.float, 0, ParamDirection.Input, True)
        _dataAccess.AddParameter("@Extra", SqlDataType.varchar, "", ParamDirection.Input, True)
        _dataAccess.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Produces the payment report for a transaction. The Stimulsoft path shows the report and can
    ''' export it as a PDF. The Crystal path either prints it or previews it, following skipPrompt,
    ''' printDirect or the user's answer, and then may export it as a PDF. Both paths read the
    ''' header's SaldoKey from _titleLabel to fill the Terbilang value.
    ''' </summary>
    Public Sub ExportReport(ByVal transactionId As Integer, ByVal printDirect As Boolean, ByVal skipPrompt As Boolean, ByVal reportName As String, ByVal title As String, ByVal exportPdf As Boolean)
        Dim dsReport As DataSet
        Dim ci As TypedDataSet
        Dim jumrow As Integer
        Dim TheReportV2 As ReportDocument
        Dim TheValues As ParameterValues
        Dim ParamDV As ParameterDiscreteValue
        Dim saldoKey As Integer

        If reportName.Contains("Stimul") Then
            Dim StimReport As StiReport = New StiReport
            StimReport.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Transport\TransportManagement\" & reportName)
            StimReport.Compile()
            Dim saldoId As Integer
            Dim terbilang As String
            Dim HalamanReport As ReportViewerForm
            For Each db As Stimulsoft.Report.Dictionary.StiSqlDatabase In StimReport.CompiledReport.Dictionary.Databases
                db.ConnectionString = AppSettings.Conn_String
            Next
            _commandText = "select SaldoKey from TransactionIndentHdr where transactionindenthdrkey = " & Val(_titleLabel.Text)
            saldoId = CInt(_dataAccess.ExecuteScalar(_commandText))
            terbilang = "-"
            ' A SaldoKey of 0 leaves Terbilang as "-" and sets Saldo to empty; otherwise Terbilang
            ' holds the text returned by fn_Terbilang for that key.
            If saldoId = 0 Then
                StimReport.Item("Saldo") = ""
            Else
                _commandText = "select dbo.fn_Terbilang(" & saldoId & ")"
                terbilang = CStr(_dataAccess.ExecuteScalar(_commandText))
            End If
            StimReport.Item("BranchName") = AppSettings.Branch_Name
            StimReport.Item("BranchCode") = "Cabang : " & AppSettings.Branch_Id
            StimReport.Item("NoTransaksi") = "No. " & transactionId
            StimReport.Item("Judul") = title
            StimReport.Item("Comp") = AppSettings.Company_Name
            StimReport.Item("Addr") = AppSettings.Company_Address
            StimReport.Item("Phone") = AppSettings.Company_Phone
            StimReport.Item("Terbilang") = terbilang
            StimReport.Render(False)
            StimReport.Dictionary.Synchronize()
            HalamanReport = New ReportViewerForm("", Nothing, "", False)
            HalamanReport.StimulusSatu.Report = StimReport
            HalamanReport.StimulusSatu.Refresh()
            HalamanReport.MdiParent = My.Forms.SessionInfo
            HalamanReport.Show()
            If exportPdf And exportPdf Then
                If Not Directory.Exists("PDF") Then
                    Directory.CreateDirectory(Application.StartupPath & "\PDF")
                End If
                ' The file name joins the code box and the title, so code "K01" with title "Bukti"
                ' is written to PDF\K01_Bukti.pdf under the startup path, and an existing file of
                ' that name is written over.
                Dim fileName As String = Application.StartupPath & "\PDF\" & CodeTextBox.Text & "_" & title & ".pdf"
                HalamanReport.StimulusSatu.Report = StimReport
                HalamanReport.StimulusSatu.Refresh()
                StimReport.ExportDocument(StiExportFormat.Pdf, fileName)
            End If
            Exit Sub
        End If

        dsReport = New DataSet
        ' Copies the procedure's rows into the IndentPayment table by column position, in the same
        ' way PrintReport fills its tables.
        _commandText = "sp_GetIndentPayment " & transactionId
        _dataAccess.FillDataSet(_commandText, dsReport)
        ci = New TypedDataSet

        jumrow = dsReport.Tables(0).Rows.Count - 1
        For i As Integer = 0 To jumrow
            ci.Tables("IndentPayment").Rows.Add()
            For j As Integer = 0 To dsReport.Tables(0).Columns.Count - 1
                ci.Tables("IndentPayment").Rows(i)(j) = dsReport.Tables(0).Rows(i)(j)
            Next
        Next

        TheReportV2 = New ReportDocument
        TheReportV2.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "Transport\TransportManagement\" & reportName)
        TheReportV2.SetDataSource(ci)

        TheValues = New ParameterValues
        ParamDV = New ParameterDiscreteValue
        Dim paramFields As New ParameterFields
        Dim paramField As New ParameterField
        Dim rangeValue As New ParameterRangeValue

        ' ParamDV is reused for each parameter: its value is set just before that parameter's
        ' values are cleared and applied.
        ParamDV.Value = title
        Dim ParamJudul As ParameterFieldDefinition = TheReportV2.DataDefinition.ParameterFields("Judul")
        TheValues = ParamJudul.CurrentValues
        TheValues.Clear()
        TheValues.Add(ParamDV)
        ParamJudul.ApplyCurrentValues(TheValues)

        ParamDV.Value = AppSettings.Branch_Name
        Dim ParamBranch As ParameterFieldDefinition = TheReportV2.DataDefinition.ParameterFields("BranchName")
        TheValues = ParamBranch.CurrentValues
        TheValues.Clear()
        TheValues.Add(ParamDV)
        ParamBranch.ApplyCurrentValues(TheValues)

        ParamDV.Value = AppSettings.Company_Name
        Dim ParamComp As ParameterFieldDefinition = TheReportV2.DataDefinition.ParameterFields("Comp")
        TheValues = ParamComp.CurrentValues
        TheValues.Clear()
        TheValues.Add(ParamDV)
        ParamComp.ApplyCurrentValues(TheValues)

        ParamDV.Value = AppSettings.Company_Address
        Dim ParamAddr As ParameterFieldDefinition = TheReportV2.DataDefinition.ParameterFields("Addr")
        TheValues = ParamAddr.CurrentValues
        TheValues.Clear()
        TheValues.Add(ParamDV)
        ParamAddr.ApplyCurrentValues(TheValues)

        ParamDV.Value = AppSettings.Company_Phone
        Dim ParamPhone As ParameterFieldDefinition = TheReportV2.DataDefinition.ParameterFields("Phone")
        TheValues = ParamPhone.CurrentValues
        TheValues.Clear()
        TheValues.Add(ParamDV)
        ParamPhone.ApplyCurrentValues(TheValues)

        _commandText = "select SaldoKey from TransactionIndentHdr where transactionindenthdrkey = " & Val(_titleLabel.Text)
        saldoKey = CInt(_dataAccess.ExecuteScalar(_commandText))
        ' The Terbilang parameter gets 0 when there is no SaldoKey or when fn_Terbilang returns
        ' null or nothing, and the function's text otherwise.
        If saldoKey = 0 Then
            ParamDV.Value = 0
        Else
            _commandText = "select dbo.fn_Terbilang(" & saldoKey & ")"
            ParamDV.Value = _dataAccess.ExecuteScalar(_commandText)
            If IsDBNull(ParamDV.Value) OrElse ParamDV.Value = Nothing Then
                ParamDV.Value = 0
            End If
        End If
        Dim ParamTerbilang As ParameterFieldDefinition = TheReportV2.DataDefinition.ParameterFields("Terbilang")
        TheValues = ParamTerbilang.CurrentValues
        TheValues.Clear()
        TheValues.Add(ParamDV)
        ParamTerbilang.ApplyCurrentValues(TheValues)

        ' skipPrompt skips the question: printDirect then prints one copy straight to the default
        ' printer, and otherwise the report opens in the shared viewer.
        If skipPrompt Then
            If printDirect Then
                TheReportV2.PrintToPrinter(1, False, 0, 0)
            Else
                My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = TheReportV2
                My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
                My.Forms.ReportConfig.Show()
            End If
        Else
            ' Cancel or empty input gives 0, which matches no case, so nothing is printed or
            ' shown. "1" prints Print_Copies copies, and "2" opens the preview.
            Select Case Math.Round(Val(InputBox("Ketik 1 untuk cetak " & AppSettings.Print_Copies & " rangkap, 2 untuk preview", "Cetak", "1", -1, -1)))
                Case 1
                    ' Print_Copies is read with Val, so a blank or non-numeric setting asks for 0
                    ' copies.
                    TheReportV2.PrintToPrinter(CInt(Val(AppSettings.Print_Copies)), False, 0, 0)
                Case 2
                    My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = TheReportV2
                    My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
                    My.Forms.ReportConfig.Show()
            End Select
        End If

        ' The PDF export runs after the print or preview choice, including when the prompt was
        ' cancelled, so a file can be written even when nothing was printed.
        If exportPdf And exportPdf Then
            If Not Directory.Exists("PDF") Then
                Directory.CreateDirectory(Application.StartupPath & "\PDF")
            End If
            Dim fileName As String = Application.StartupPath & "\PDF\" & CodeTextBox.Text & "_" & title & ".pdf"
            My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = TheReportV2
            My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
            TheReportV2.ExportToDisk(ExportFormatType.PortableDocFormat, fileName)
        End If
    End Sub

    ''' <summary>
    ''' Prints the indent report only when exactly one row is selected and its
    ''' transactionindenthdrkey equals the key in _titleLabel. A mismatch shows a message, and zero
    ''' or several selected rows do nothing.
    ''' </summary>
    Private Sub GridRowDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If MainGridView.SelectedRowsCount = 1 Then
            If MainGridView.GetFocusedRowCellValue("transactionindenthdrkey") = Val(_titleLabel.Text) Then
                PrintReport(CInt(Val(_titleLabel.Text)), AppSettings.Indent_Report_Name)
                Exit Sub
            End If
            MsgBox("Data tidak sesuai dengan transaksi yang dipilih", MsgBoxStyle.Information)
        End If
    End Sub

End Class

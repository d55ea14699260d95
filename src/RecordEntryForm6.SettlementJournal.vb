' Posts a payment settlement to the database from this form's fields and grid. SaveGridRow writes
' one grid row through a stored procedure and reads a value back into that row. InsertHeader
' writes a header entry numbered by a count query plus one, then calls InsertDetail when the PPh
' amount is positive. SubmitTotals, in insert mode, posts deposit and discount lines through
' InsertLog. Every method builds commands on the shared sc object and reads n_pelunasanid as the
' settlement id, so that field must be set before InsertLog, InsertDetail or SubmitTotals run.
Partial Public Class RecordEntryForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every database call in this class goes through this one object, in a fixed order:
    ''' SetCommand, then AddParameter for each parameter, then ExecuteCommand or ExecuteScalar.
    ''' </summary>
    Dim sc As DataAccess3
    ''' <summary>
    ''' Holds the text of the latest ad hoc scalar query; each method overwrites it just before
    ''' calling ExecuteScalar.
    ''' </summary>
    Dim strsql As String
    ''' <summary>
    ''' Settlement id used by InsertLog, InsertDetail and the count queries; none of them take it as
    ''' an argument, so they all use whatever value it holds when they are called.
    ''' </summary>
    Dim n_pelunasanid As Integer
    ''' <summary>
    ''' Each of these fields receives a CInt-converted scalar result right after a posting:
    ''' _countHeader from InsertHeader, _countDetail from InsertDetail, and _countOther and
    ''' _countMain from SubmitTotals.
    ''' </summary>
    Dim _countHeader As Integer
    Dim _countDetail As Integer
    Dim _countOther As Integer
    Dim _countMain As Integer

    Friend txtPPHName As System.Windows.Forms.TextBox
    Friend lblId As System.Windows.Forms.Label
    Friend dtpTglTerima As System.Windows.Forms.DateTimePicker
    Friend txtNoKwitansi As System.Windows.Forms.TextBox
    Friend dtpTglBayar As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Its text is read with Val as the item id for InsertLog and InsertDetail. It is passed raw as
    ''' an int parameter in InsertHeader. Val gives 0 when the text has no leading number.
    ''' </summary>
    Friend lbl189 As System.Windows.Forms.Label
    Friend lbl45 As System.Windows.Forms.Label
    Friend cboKategori As System.Windows.Forms.ComboBox
    Friend lbl53 As System.Windows.Forms.Label
    Friend txtPPHJumlah As System.Windows.Forms.TextBox
    Friend txtPPHLain As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Deposit amount; when Val of it is positive, SubmitTotals posts it as both the debit and the
    ''' credit of one InsertLog entry.
    ''' </summary>
    Friend txtPosisiDeposit As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its text chooses the SubmitTotals branch; text that matches neither case posts nothing.
    ''' </summary>
    Friend lblCIP As System.Windows.Forms.Label

    ''' <summary>
    ''' Sends grid row rowIndex to SP_pelunasan, reading cells by column name and passing each cell
    ''' value through as it is. A rowIndex outside ItemGrid.Rows throws before any command is run.
    ''' </summary>
    Public Sub SaveGridRow(ByVal pelunasanId As Integer, ByVal rowIndex As Integer)

        sc.SetCommand("SP_pelunasan", CommandKind.StoredProcedure)
        sc.AddParameter("@IdPelunasan", SqlDataType.int, pelunasanId, ParamDirection.Input, True)
        sc.AddParameter("@IncomeID", SqlDataType.int, ItemGrid.Rows(rowIndex).Cells("income_id").Value, ParamDirection.Input, True)
        sc.AddParameter("@TerimaValvanixSendiri", SqlDataType.float, ItemGrid.Rows(rowIndex).Cells("income_terima_valvanix_sendiri").Value, ParamDirection.Input, True)
        sc.AddParameter("@KetPelunasan", SqlDataType.varchar, ItemGrid.Rows(rowIndex).Cells("pelunasan_keterangan").Value, ParamDirection.Input, True)
        sc.AddParameter("@BayarPPH", SqlDataType.float, ItemGrid.Rows(rowIndex).Cells("Column1").Value, ParamDirection.Input, True)
        sc.AddParameter("@BayarPPN", SqlDataType.float, 0, ParamDirection.Input, True)
        sc.AddParameter("@BayarBiayaLain", SqlDataType.float, ItemGrid.Rows(rowIndex).Cells("pelunasan_biaya_lain").Value, ParamDirection.Input, True)
        sc.AddParameter("@Param1", SqlDataType.float, ItemGrid.Rows(rowIndex).Cells("Column2").Value, ParamDirection.Input, True)
        sc.AddParameter("@Param2", SqlDataType.float, ItemGrid.Rows(rowIndex).Cells("Column3").Value, ParamDirection.Input, True)
        sc.AddParameter("@Param3", SqlDataType.float, ItemGrid.Rows(rowIndex).Cells("Column4").Value, ParamDirection.Input, True)
        ' The parameters from here that do not read the row are sent as fixed empty strings,
        ' DBNull or zero.
        sc.AddParameter("@Param4", SqlDataType.varchar, "", ParamDirection.Input, True)
        sc.AddParameter("@Param5", SqlDataType.varchar, "", ParamDirection.Input, True)
        sc.AddParameter("@Param6", SqlDataType.img, DBNull.Value, ParamDirection.Input, True)
        sc.AddParameter("@Param7", SqlDataType.int, ItemGrid.Rows(rowIndex).Cells("Column5").Value, ParamDirection.Input, True)
        sc.AddParameter("@Param8", SqlDataType.varchar, "", ParamDirection.Input, True)
        sc.AddParameter("@Param9", SqlDataType.float, 0, ParamDirection.Input, True)
        sc.AddParameter("@Param10", SqlDataType.float, 0, ParamDirection.Input, True)
        sc.AddParameter("@Param11", SqlDataType.float, 0, ParamDirection.Input, True)
        sc.AddParameter("@Param12", SqlDataType.float, 0, ParamDirection.Input, True)
        sc.AddParameter("@Param13", SqlDataType.float, ItemGrid.Rows(rowIndex).Cells("Column6").Value, ParamDirection.Input, True)
        sc.AddParameter("@Param14", SqlDataType.varchar, ItemGrid.Rows(rowIndex).Cells("Column7").Value, ParamDirection.Input, True)

        ' AppSettings.modul chooses which group of nine parameters is added. For any value other
        ' than "FORWARDING" or "PG", none of the nine are added and the procedure gets only the
        ' others.
        Select Case AppSettings.modul
            Case "FORWARDING"
                sc.AddParameter("@ValvanixTagih", SqlDataType.int, ItemGrid.Rows(rowIndex).Cells("income_valvanix_tagih").Value, ParamDirection.Input, True)
                sc.AddParameter("@IncomeTagihPersen", SqlDataType.float, ItemGrid.Rows(rowIndex).Cells("income_persen_selisih_valvanix").Value, ParamDirection.Input, True)
                sc.AddParameter("@IncomeTagihRp", SqlDataType.float, ItemGrid.Rows(rowIndex).Cells("Income_selisih_valvanix").Value, ParamDirection.Input, True)
                sc.AddParameter("@IncomeTPKPersen", SqlDataType.float, ItemGrid.Rows(rowIndex).Cells("income_persen_TPK").Value, ParamDirection.Input, True)
                sc.AddParameter("@IncomeTPKRp", SqlDataType.float, ItemGrid.Rows(rowIndex).Cells("income_TPK").Value, ParamDirection.Input, True)
                sc.AddParameter("@iDendaSandarPersen", SqlDataType.float, ItemGrid.Rows(rowIndex).Cells("income_persen_sandar").Value, ParamDirection.Input, True)
                sc.AddParameter("@iDendaSandarRp", SqlDataType.float, ItemGrid.Rows(rowIndex).Cells("income_denda_sandar").Value, ParamDirection.Input, True)
                sc.AddParameter("@iKlaimJasaRp", SqlDataType.float, ItemGrid.Rows(rowIndex).Cells("pelunasan_klaim").Value, ParamDirection.Input, True)
                sc.AddParameter("@iJasadeposit", SqlDataType.float, ItemGrid.Rows(rowIndex).Cells("pelunasan_jasa_deposit").Value, ParamDirection.Input, True)
            Case "PG"
                ' In PG mode the row's own tagih and percentage columns are ignored.
                ' @ValvanixTagih comes from the category combo, and every amount in this group is
                ' zero.
                sc.AddParameter("@ValvanixTagih", SqlDataType.int, cboKategori.SelectedValue, ParamDirection.Input, True)
                sc.AddParameter("@IncomeTagihPersen", SqlDataType.float, 0, ParamDirection.Input, True)
                sc.AddParameter("@IncomeTagihRp", SqlDataType.float, 0, ParamDirection.Input, True)
                sc.AddParameter("@IncomeTPKPersen", SqlDataType.float, 0, ParamDirection.Input, True)
                sc.AddParameter("@IncomeTPKRp", SqlDataType.float, 0, ParamDirection.Input, True)
                sc.AddParameter("@iDendaSandarPersen", SqlDataType.float, 0, ParamDirection.Input, True)
                sc.AddParameter("@iDendaSandarRp", SqlDataType.float, 0, ParamDirection.Input, True)
                sc.AddParameter("@iKlaimJasaRp", SqlDataType.float, 0, ParamDirection.Input, True)
                sc.AddParameter("@iJasadeposit", SqlDataType.float, 0, ParamDirection.Input, True)
        End Select

        ' These three zero parameters are added after the module group in every mode.
        sc.AddParameter("@Param15", SqlDataType.float, 0, ParamDirection.Input, True)
        sc.AddParameter("@Param16", SqlDataType.float, 0, ParamDirection.Input, True)
        sc.AddParameter("@Param17", SqlDataType.float, 0, ParamDirection.Input, True)
        ' The write runs first; the scalar query below then reads a value and stores it in the
        ' row's Column9 cell.
        sc.ExecuteCommand()

        ' Val(lbl45.Text) turns "12abc" into 12 and empty text into 0. CDbl throws if Column8
        ' holds DBNull or non-numeric text, and then the row is already saved but Column9 keeps
        ' its old value.
        strsql = "Text1" & Val(lbl45.Text) & "Text2" & CDbl(ItemGrid.Rows(rowIndex).Cells("Column8").Value)
        ItemGrid.Rows(rowIndex).Cells("Column9").Value = sc.ExecuteScalar(strsql)
    End Sub

    ''' <summary>
    ''' Work is done only when mode is exactly "insert"; lblCIP.Text then chooses between the
    ''' deposit-only case and the deposit-plus-discount case.
    ''' </summary>
    Public Sub SubmitTotals(ByVal mode As String, ByVal id As Integer)

        If mode = "insert" Then
            Select Case lblCIP.Text
                Case "Text3"
                    ' Val ignores culture: "1.500" reads as 1.5 and "1,500" reads as 1, because
                    ' the comma stops parsing. Zero, negative or non-numeric text skips this
                    ' posting.
                    If Val(txtPosisiDeposit.Text) > 0 Then
                        ' Posts the deposit against AccountCode3. The same Val amount is used as
                        ' both debit and credit, and the item id comes from lbl189.
                        InsertLog(id, CInt(AppSettings.AccountCode3), CInt(Val(lbl189.Text)), Val(txtPosisiDeposit.Text), Val(txtPosisiDeposit.Text), "Text3")
                        ' The query is built by concatenation. The user name goes through
                        ' QuoteText, while BranchId and n_pelunasanid are inserted directly as
                        ' numbers.
                        strsql = "Text5" & AppSettings.BranchId & "Text6" & n_pelunasanid & "Text7" & QuoteText(AppSettings.UserName) & "Text8"
                        _countOther = CInt(sc.ExecuteScalar(strsql))
                    End If
                Case "Text4"
                    If Val(txtPosisiDeposit.Text) > 0 Then
                        ' Same deposit posting as above, but against AccountCode1 and with a
                        ' different description.
                        InsertLog(id, CInt(AppSettings.AccountCode1), CInt(Val(lbl189.Text)), Val(txtPosisiDeposit.Text), Val(txtPosisiDeposit.Text), "Text9")
                        strsql = "Text10" & AppSettings.BranchId & "Text6" & n_pelunasanid & "Text11" & QuoteText(AppSettings.UserName) & "Text12"
                        _countMain = CInt(sc.ExecuteScalar(strsql))
                    End If
                    ' The discount check is independent of the deposit block, so one call can post
                    ' both entries, either one, or neither.
                    If NoteLabel.Text = "Text13" AndAlso Val(DiscountBox.Text) > 0 Then
                        InsertLog(id, CInt(AppSettings.AccountCode2), CInt(Val(lbl189.Text)), Val(DiscountBox.Text), Val(DiscountBox.Text), "Text14")
                        strsql = "Text10" & AppSettings.BranchId & "Text15" & n_pelunasanid & "Text16" & QuoteText(AppSettings.UserName) & "Text8"
                        _countExtra = CInt(sc.ExecuteScalar(strsql))
                    End If
            End Select
        ElseIf mode = "update" Then

        End If

    End Sub

    Public Sub InsertLog(ByVal refId As Integer, ByVal accountId As Integer, ByVal itemId As Integer, ByVal debitAmount As Double, ByVal creditAmount As Double, ByVal description As String)

        ' voucherCount is computed before the command is built. It is sent twice, as int @Param18
        ' and as varchar @Param27, and it is shown in the message at the end.
        Dim voucherCount As Integer = QueryCountForItem(n_pelunasanid)

        sc.SetCommand("SP_jurnal_PPhLain_pelunasan", CommandKind.StoredProcedure)
        ' Both dates are the payment date, passed as text formatted with AppSettings.shortdate
        ' rather than as a Date value.
        sc.AddParameter("@PLDate", SqlDataType.DateTime, Format(dtpTglBayar.Value, AppSettings.shortdate), ParamDirection.Input, True)
        sc.AddParameter("@VoucherDate", SqlDataType.DateTime, Format(dtpTglBayar.Value, AppSettings.shortdate), ParamDirection.Input, True)
        sc.AddParameter("@PelunasanID", SqlDataType.int, n_pelunasanid, ParamDirection.Input, True)
        sc.AddParameter("@Param18", SqlDataType.int, voucherCount, ParamDirection.Input, True)
        sc.AddParameter("@Param19", SqlDataType.int, refId, ParamDirection.Input, True)
        sc.AddParameter("@Param20", SqlDataType.float, debitAmount, ParamDirection.Input, True)
        sc.AddParameter("@Param21", SqlDataType.int, accountId, ParamDirection.Input, True)
        sc.AddParameter("@Param22", SqlDataType.float, creditAmount, ParamDirection.Input, True)
        sc.AddParameter("@Param23", SqlDataType.int, itemId, ParamDirection.Input, True)
        sc.AddParameter("@Param24", SqlDataType.float, 0, ParamDirection.Input, True)
        sc.AddParameter("@Param25", SqlDataType.varchar, description, ParamDirection.Input, True)
        sc.AddParameter("@Param26", SqlDataType.varchar, Trim(txtPPHName.Text), ParamDirection.Input, True)
        sc.AddParameter("@Param27", SqlDataType.varchar, voucherCount, ParamDirection.Input, True)
        sc.AddParameter("@Param28", SqlDataType.int, 0, ParamDirection.Input, True)
        sc.AddParameter("@Param29", SqlDataType.int, 0, ParamDirection.Input, True)
        sc.AddParameter("@Param30", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        ' The timestamp is the current time, formatted as text with the short date pattern plus a
        ' suffix.
        sc.AddParameter("@Param31", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.shortdate & "Text17"), ParamDirection.Input, True)
        sc.AddParameter("@Param32", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        ' The remark joins the receipt number with the receipt date.
        sc.AddParameter("@Param33", SqlDataType.varchar, "Text18" & Trim(txtNoKwitansi.Text) & "Text19" & Format(dtpTglTerima.Value, AppSettings.shortdate), ParamDirection.Input, True)
        sc.AddParameter("@Param34", SqlDataType.varchar, "", ParamDirection.Input, True)
        sc.AddParameter("@Cabang", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        sc.AddParameter("@Param35", SqlDataType.varchar, "", ParamDirection.Input, True)
        sc.ExecuteCommand()

        ' MsgBox is modal, so control does not return to the caller until the user closes the
        ' message.
        MsgBox("Text20" & description & "Text21" & voucherCount, MsgBoxStyle.Information)
    End Sub

    Public Sub ClearDisplay()
    End Sub

    Public Sub InsertHeader(ByVal mode As String, ByVal code As String, ByVal headerId As Integer, ByVal refId As Integer)

        Dim count As Integer = 0
        strsql = "Text22" & headerId & "Text23" & QuoteText(code) & "Text24" & AppSettings.BranchId
        count = CInt(sc.ExecuteScalar(strsql))
        count = count + 1
        ' queryText goes to @Param49 and is also passed on to InsertDetail.
        Dim queryText As String = QueryTextForIds(headerId, refId)

        sc.SetCommand("SP_Procedure1", CommandKind.StoredProcedure)
        sc.AddParameter("@Param36", SqlDataType.DateTime, Format(dtpTglTerima.Value, AppSettings.shortdate), ParamDirection.Input, True)
        sc.AddParameter("@Param37", SqlDataType.DateTime, Format(dtpTglBayar.Value, AppSettings.shortdate), ParamDirection.Input, True)
        sc.AddParameter("@Param38", SqlDataType.int, headerId, ParamDirection.Input, True)
        sc.AddParameter("@Param39", SqlDataType.int, count, ParamDirection.Input, True)
        sc.AddParameter("@Param40", SqlDataType.int, refId, ParamDirection.Input, True)
        ' TransactionMode chooses the amount source. For "Text25" the base amount text goes to
        ' @Param41 and @Param22; otherwise the margin text goes to @Param20 and @Param45. The two
        ' branches also use different id parameter names. Here the text is passed unparsed, unlike
        ' InsertDetail, which uses Val.
        If AppSettings.TransactionMode = "Text25" Then
            sc.AddParameter("@Param41", SqlDataType.float, BaseAmountTextBox.Text, ParamDirection.Input, True)
            sc.AddParameter("@Param42", SqlDataType.int, lblId.Text, ParamDirection.Input, True)
            sc.AddParameter("@Param22", SqlDataType.float, BaseAmountTextBox.Text, ParamDirection.Input, True)
            sc.AddParameter("@Param43", SqlDataType.int, lbl189.Text, ParamDirection.Input, True)
        Else
            sc.AddParameter("@Param20", SqlDataType.float, MarginTextBox.Text, ParamDirection.Input, True)
            sc.AddParameter("@Param44", SqlDataType.int, lblId.Text, ParamDirection.Input, True)
            sc.AddParameter("@Param45", SqlDataType.float, MarginTextBox.Text, ParamDirection.Input, True)
            sc.AddParameter("@Param46", SqlDataType.int, lbl189.Text, ParamDirection.Input, True)
        End If
        ' @Param47 carries the margin text in both branches.
        sc.AddParameter("@Param47", SqlDataType.float, MarginTextBox.Text, ParamDirection.Input, True)
        sc.AddParameter("@Param48", SqlDataType.varchar, Trim(txtPPHName.Text), ParamDirection.Input, True)
        sc.AddParameter("@Param26", SqlDataType.varchar, "", ParamDirection.Input, True)
        sc.AddParameter("@Param49", SqlDataType.varchar, queryText, ParamDirection.Input, True)
        sc.AddParameter("@Param50", SqlDataType.int, 0, ParamDirection.Input, True)
        sc.AddParameter("@Param51", SqlDataType.int, 0, ParamDirection.Input, True)
        sc.AddParameter("@Param30", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        sc.AddParameter("@Param52", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.shortdate & "Text26"), ParamDirection.Input, True)
        sc.AddParameter("@Param53", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        sc.AddParameter("@Param54", SqlDataType.varchar, "Text27" & Trim(txtNoKwitansi.Text) & "Text19" & Format(dtpTglTerima.Value, AppSettings.shortdate), ParamDirection.Input, True)
        sc.AddParameter("@Param34", SqlDataType.varchar, "", ParamDirection.Input, True)
        sc.AddParameter("@Param55", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        sc.AddParameter("@Param56", SqlDataType.varchar, "", ParamDirection.Input, True)
        sc.ExecuteCommand()

        ' After the header command runs, the scalar result is stored in _countHeader.
        strsql = "Text28" & AppSettings.BranchId & "Text29" & headerId & "Text30" & QuoteText(AppSettings.UserName) & "Text31"
        _countHeader = CInt(sc.ExecuteScalar(strsql))
        ' Empty or non-numeric text gives 0, so no detail is posted; "250" posts a detail for 250.
        If Val(txtPPHJumlah.Text) > 0 Then
            InsertDetail(refId, queryText, code)
        End If
    End Sub

    Public Sub InsertDetail(ByVal refId As Integer, ByVal queryText As String, ByVal code As String)

        ' count is sent as int @Param58 and varchar @Param63 and is reported in the closing
        ' message.
        Dim count As Integer = QueryCountForItem(n_pelunasanid)

        sc.SetCommand("SP_Procedure2", CommandKind.StoredProcedure)
        sc.AddParameter("@PLDate", SqlDataType.DateTime, Format(dtpTglBayar.Value, AppSettings.shortdate), ParamDirection.Input, True)
        sc.AddParameter("@Param57", SqlDataType.DateTime, Format(dtpTglBayar.Value, AppSettings.shortdate), ParamDirection.Input, True)
        sc.AddParameter("@Param38", SqlDataType.int, n_pelunasanid, ParamDirection.Input, True)
        sc.AddParameter("@Param58", SqlDataType.int, count, ParamDirection.Input, True)
        sc.AddParameter("@Param59", SqlDataType.int, refId, ParamDirection.Input, True)
        sc.AddParameter("@Param41", SqlDataType.float, Val(txtPPHJumlah.Text), ParamDirection.Input, True)
        sc.AddParameter("@Param21", SqlDataType.int, Val(lbl189.Text), ParamDirection.Input, True)
        sc.AddParameter("@Param60", SqlDataType.float, Val(txtPPHJumlah.Text), ParamDirection.Input, True)
        sc.AddParameter("@Param46", SqlDataType.int, Val(lbl53.Text), ParamDirection.Input, True)
        ' Val normalises the embedded numbers: a margin of "2.5%" appears as 2.5, and empty text
        ' appears as 0.
        sc.AddParameter("@Param61", SqlDataType.varchar, "Text32" & Val(MarginTextBox.Text) & "Text33" & Val(txtPPHLain.Text) & "Text34", ParamDirection.Input, True)
        sc.AddParameter("@Param62", SqlDataType.varchar, "", ParamDirection.Input, True)
        sc.AddParameter("@Param63", SqlDataType.varchar, count, ParamDirection.Input, True)
        sc.AddParameter("@Param64", SqlDataType.int, 0, ParamDirection.Input, True)
        sc.AddParameter("@Param51", SqlDataType.int, 0, ParamDirection.Input, True)
        sc.AddParameter("@Param65", SqlDataType.varchar, "Text35", ParamDirection.Input, True)
        sc.AddParameter("@Param66", SqlDataType.float, Val(txtPPHLain.Text), ParamDirection.Input, True)
        sc.AddParameter("@Param67", SqlDataType.float, "Text36", ParamDirection.Input, True)
        sc.AddParameter("@Param68", SqlDataType.float, "Text37", ParamDirection.Input, True)
        sc.AddParameter("@Param69", SqlDataType.varchar, "", ParamDirection.Input, True)
        sc.AddParameter("@Param70", SqlDataType.int, "Text36", ParamDirection.Input, True)
        sc.AddParameter("@Param71", SqlDataType.int, "Text36", ParamDirection.Input, True)
        sc.AddParameter("@Param72", SqlDataType.varchar, "", ParamDirection.Input, True)
        sc.AddParameter("@Param73", SqlDataType.varchar, "", ParamDirection.Input, True)
        sc.AddParameter("@Param74", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        sc.AddParameter("@Param75", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        sc.AddParameter("@Param76", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.shortdate & "Text26"), ParamDirection.Input, True)
        sc.AddParameter("@Param77", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        sc.AddParameter("@Param78", SqlDataType.varchar, "", ParamDirection.Input, True)
        sc.AddParameter("@Param79", SqlDataType.varchar, "Text38" & Trim(txtNoKwitansi.Text) & "Text39" & Format(dtpTglTerima.Value, AppSettings.shortdate), ParamDirection.Input, True)
        sc.AddParameter("@Param55", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        sc.AddParameter("@Param80", SqlDataType.varchar, "Text40", ParamDirection.Input, True)
        sc.AddParameter("@Param81", SqlDataType.float, 0, ParamDirection.Input, True)
        sc.AddParameter("@Param82", SqlDataType.varchar, "", ParamDirection.Input, True)
        sc.ExecuteCommand()

        ' Once the detail command has run, the scalar result is stored in _countDetail and the
        ' user sees count in a modal message.
        strsql = "Text41" & AppSettings.BranchId & "Text42" & n_pelunasanid & "Text43" & QuoteText(AppSettings.UserName) & "Text8"
        _countDetail = CInt(sc.ExecuteScalar(strsql))
        MsgBox("Text44" & count, MsgBoxStyle.Information)
    End Sub

    Public Sub ApplyAdjustment(ByVal refId As Integer, ByVal accountId As Integer, ByVal itemId As Integer, ByVal debitAmount As Double, ByVal creditAmount As Double)
    End Sub

    Public Sub ApplyCorrection(ByVal refId As Integer, ByVal accountId As Integer, ByVal itemId As Integer, ByVal debitAmount As Double, ByVal creditAmount As Double)
    End Sub

    Public Sub HandleSearch(ByVal mode As String, ByVal id As Integer)
    End Sub

    Public Sub HandleFilter(ByVal mode As String, ByVal id As Integer)
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a quoted SQL literal; "it's" becomes
    ''' "it''s". Nothing is returned unchanged, and &amp; then treats it as empty text.
    ''' </summary>
    Private Shared Function QuoteText(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

End Class

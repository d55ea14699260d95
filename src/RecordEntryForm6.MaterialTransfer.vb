' Saves a material transfer entered on the form. SubmitRecord looks up a header id and reads the
' transfer type (KodeJenis) from the first table of ds. It routes the quantity and rate fields
' into either the KO or the KI parameter set and runs spKeluarGudangBahan. It then puts a number
' from QueryTotalForId into TotalLabel, which later steps read back as the key for grid-row,
' summary, header and detail writes. InsertSummaryRow writes one ringkasanstok row per grid row.
' InsertDetailRows runs spSimpanPemindahan for each dtsTempTujuan row matched to a grid row and
' links the newest detail id into stokpemindahan.
Partial Public Class RecordEntryForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SubmitRecord reads ds.Tables(0) right after BuildReportQuery, using the type combo's
    ''' SelectedIndex as the row index.
    ''' </summary>
    Private ds As DataSet
    ''' <summary>
    ''' Shared command object for every query and stored procedure in this class; each setPerintah
    ''' starts a new command that the following tambahParameter calls add to.
    ''' </summary>
    Dim dbCmd As DataAccess3
    ''' <summary>
    ''' Scratch SQL text, overwritten before each ad-hoc statement, so its value is only meaningful
    ''' right after it is set.
    ''' </summary>
    Dim Sqlstr As String
    ''' <summary>
    ''' Read only by InsertSummaryRow: 0 makes it delete existing summary rows for the same book and
    ''' item before inserting.
    ''' </summary>
    Dim intStatus As Integer
    ''' <summary>
    ''' Matched against TGLMASUK to find the header id, and passed on to InsertHeader together with
    ''' StrGudang.
    ''' </summary>
    Dim strNoLbm As String
    Dim StrGudang As String

    ''' <summary>
    ''' Integer totals despite the dbl prefix. SubmitRecord sets them to 0 before the summary phase
    ''' and writes them into tempnopemindahan at the end: dblKIKG to Koli, dblKIPLB to Tonase,
    ''' dblKIPBB to Pallet and dblKOKG to the KIKG column.
    ''' </summary>
    Dim dblKIKG As Integer
    Dim dblKIPLB As Integer
    Dim dblKIPBB As Integer
    Dim dblKOKG As Integer
    Dim dblKOPBB As Integer

    ''' <summary>
    ''' Rows must carry NoBaris, NoImportLocal, InvoiceCodeLocal, LokasiGudang, PositionCode,
    ''' KodeBarang, NoPemindahan, TglPemindahan and NoPemindahanInt, since InsertDetailRows reads
    ''' each of these by name.
    ''' </summary>
    Public dtsTempTujuan As DataTable
    Dim strTempNoPemindahan As String
    Dim intIdRef As Integer
    Dim intIdTrans As Integer

    ''' <summary>
    ''' Numeric boxes are read through Val, so empty text gives 0 and leading digits are kept:
    ''' Val("12abc") is 12 and Val("") is 0, with no error raised.
    ''' </summary>
    Friend RemarkTextBox As System.Windows.Forms.TextBox
    Friend KeyLabel As System.Windows.Forms.Label
    Friend QuantityTextBox As System.Windows.Forms.TextBox
    Friend EntryDatePicker As System.Windows.Forms.DateTimePicker
    Friend ReferenceTextBox As System.Windows.Forms.TextBox
    Friend DocumentDatePicker As System.Windows.Forms.DateTimePicker
    Friend GroupLabel As System.Windows.Forms.Label
    Friend AreaComboBox As System.Windows.Forms.ComboBox
    Friend TotalLabel As System.Windows.Forms.Label
    Friend DestinationComboBox As System.Windows.Forms.ComboBox
    Friend TypeComboBox As System.Windows.Forms.ComboBox
    Friend SubCountLabel As System.Windows.Forms.Label
    Friend CountLabel As System.Windows.Forms.Label
    Friend HeightTextBox As System.Windows.Forms.TextBox
    Friend DepthTextBox As System.Windows.Forms.TextBox
    Friend WidthTextBox As System.Windows.Forms.TextBox
    Friend ThicknessTextBox As System.Windows.Forms.TextBox
    Friend WeightTextBox As System.Windows.Forms.TextBox
    Friend RadiusTextBox As System.Windows.Forms.TextBox
    Friend RateTextBox As System.Windows.Forms.TextBox
    Friend Limit1TextBox As System.Windows.Forms.TextBox
    Friend UnitPriceTextBox As System.Windows.Forms.TextBox
    Friend Adjust2TextBox As System.Windows.Forms.TextBox
    Friend ExtraTextBox As System.Windows.Forms.TextBox
    Friend Fee3TextBox As System.Windows.Forms.TextBox
    Friend Adjust3TextBox As System.Windows.Forms.TextBox
    Friend Fee2TextBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Order matters: the header procedure must run before QueryTotalForId can supply the number in
    ''' TotalLabel, which then keys the grid-row saves, summary rows, header, totals update and
    ''' detail rows in that sequence.
    ''' </summary>
    Public Sub SubmitRecord()
        Dim Id As Integer = 0
        ' Finds the header id for strNoLbm and the current user; single quotes in strNoLbm are
        ' doubled so a value like O'Neil stays one SQL literal.
        Sqlstr = "SELECT IDGudangBahan FROM masternogudangbahan WHERE TGLMASUK='" & Replace(strNoLbm, "'", "''") & "' AND IDUser=" & CStr(AppSettings.UserId)
        Id = CInt(dbCmd.ExecuteScalar(Sqlstr))
        BuildReportQuery()
        ' SelectedIndex indexes ds.Tables(0) directly, so the combo's items must be in the same
        ' order as that table's rows; with no selection the index is -1 and Rows(-1) throws.
        Dim JenisPindah As Object = ds.Tables(0).Rows(TypeComboBox.SelectedIndex)("KodeJenis")
        ' All eight values start at 0, so a KodeJenis that matches no branch below sends zeros,
        ' exactly as RTR and LN do.
        Dim KIKG As Double = 0
        Dim KIPLB As Double = 0
        Dim KOKG As Double = 0
        Dim KOPLB As Double = 0
        Dim KIPBB As Double = 0
        Dim KIbyJte As Double = 0
        Dim KOPBB As Double = 0
        Dim KObyJte As Double = 0

        ' KG fills only the KO set: limits are rounded to two decimals (Val "12.346" gives 12.346,
        ' Format gives "12.35", CDbl gives 12.35), while Rate and Discount go through Val without
        ' rounding.
        If JenisPindah = "KG" Then
            KIKG = 0
            KIPLB = 0
            KOKG = CDbl(Format(Val(Limit1TextBox.Text), "0.00"))
            KOPLB = Val(RateTextBox.Text)
            KIPBB = 0
            KIbyJte = 0
            KOPBB = CDbl(Format(Val(Limit2TextBox.Text), "0.00"))
            KObyJte = Val(DiscountBox.Text)
        ElseIf JenisPindah = "PLB" Then
            KIKG = CDbl(Format(Val(Limit1TextBox.Text), "0.00"))
            KIPLB = Val(RateTextBox.Text)
            KOKG = 0
            KOPLB = 0
            KIPBB = CDbl(Format(Val(Limit2TextBox.Text), "0.00"))
            KIbyJte = Val(DiscountBox.Text)
            KOPBB = 0
            KObyJte = 0
        ElseIf JenisPindah = "PBB" Then
            KIKG = 0
            KIPLB = 0
            KOKG = CDbl(Format(Val(Limit1TextBox.Text), "0.00"))
            KOPLB = Val(RateTextBox.Text)
            KIPBB = 0
            KIbyJte = 0
            KOPBB = CDbl(Format(Val(Limit2TextBox.Text), "0.00"))
            KObyJte = Val(DiscountBox.Text)
        ElseIf JenisPindah = "JTE" Then
            KIKG = CDbl(Format(Val(Limit1TextBox.Text), "0.00"))
            KIPLB = Val(RateTextBox.Text)
            KOKG = 0
            KOPLB = 0
            KIPBB = CDbl(Format(Val(Limit2TextBox.Text), "0.00"))
            KIbyJte = Val(DiscountBox.Text)
            KOPBB = 0
            KObyJte = 0
        ElseIf JenisPindah = "RTR" OrElse JenisPindah = "LN" Then
            KIKG = 0
            KIPLB = 0
            KOKG = 0
            KOPLB = 0
            KIPBB = 0
            KIbyJte = 0
            KOPBB = 0
            KObyJte = 0
        End If

        ' The parameters below, in this order, feed spKeluarGudangBahan, which runs at eksekusi.
        dbCmd.setPerintah("spKeluarGudangBahan", CommandKind.StoredProcedure)
        ' Id is the header id looked up from masternogudangbahan above.
        dbCmd.tambahParameter("@HeaderId", SqlDataType.int, Id, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Destination", SqlDataType.varchar, DestinationComboBox.Text, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Area", SqlDataType.varchar, AreaComboBox.Text, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Unit", SqlDataType.varchar, UnitComboBox.Text, ParamDirection.Input, True)
        dbCmd.tambahParameter("@RefId", SqlDataType.int, intIdRef, ParamDirection.Input, True)
        dbCmd.tambahParameter("@TransferNo", SqlDataType.varchar, strTempNoPemindahan, ParamDirection.Input, True)
        ' Dates go as text in AppSettings.DateFormat, so the database must be able to read that
        ' format as a DateTime.
        dbCmd.tambahParameter("@DocumentDate", SqlDataType.DateTime, Format(DocumentDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        ' KeyLabel and GroupLabel text go as-is for int parameters, whereas InsertSummaryRow
        ' passes the same labels through Val.
        dbCmd.tambahParameter("@KeyId", SqlDataType.int, KeyLabel.Text, ParamDirection.Input, True)
        dbCmd.tambahParameter("@GroupId", SqlDataType.int, GroupLabel.Text, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Reference", SqlDataType.varchar, Trim(ReferenceTextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@EntryDate", SqlDataType.DateTime, Format(EntryDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Quantity", SqlDataType.float, Val(QuantityTextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@StartDate", SqlDataType.DateTime, Format(StartDatePicker.Value, AppSettings.DateFormat), ParamDirection.Input, True)
        ' SelectedValue and the KodeJenis row both come from the same combo selection, so @TypeId
        ' and the KI/KO split stay consistent.
        dbCmd.tambahParameter("@TypeId", SqlDataType.int, TypeComboBox.SelectedValue, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Extra", SqlDataType.float, Val(ExtraTextBox.Text), ParamDirection.Input, True)
        ' These eight values come from the KodeJenis branch above; for any one type only one of
        ' the two sets can be non-zero.
        dbCmd.tambahParameter("@KOKG", SqlDataType.float, KOKG, ParamDirection.Input, True)
        dbCmd.tambahParameter("@KOPLB", SqlDataType.float, KOPLB, ParamDirection.Input, True)
        dbCmd.tambahParameter("@KOPBB", SqlDataType.float, KOPBB, ParamDirection.Input, True)
        dbCmd.tambahParameter("@KObyJte", SqlDataType.float, KObyJte, ParamDirection.Input, True)
        dbCmd.tambahParameter("@KIKG", SqlDataType.float, KIKG, ParamDirection.Input, True)
        dbCmd.tambahParameter("@KIPLB", SqlDataType.float, KIPLB, ParamDirection.Input, True)
        dbCmd.tambahParameter("@KIPBB", SqlDataType.float, KIPBB, ParamDirection.Input, True)
        dbCmd.tambahParameter("@KIbyJte", SqlDataType.float, KIbyJte, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Factor1", SqlDataType.float, Val(Factor1TextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Margin", SqlDataType.float, Val(MarginTextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Count", SqlDataType.int, Val(CountLabel.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@SubCount", SqlDataType.int, Val(SubCountLabel.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Radius", SqlDataType.float, Val(RadiusTextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Span", SqlDataType.float, Val(SpanTextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Weight", SqlDataType.float, Val(WeightTextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Gauge", SqlDataType.float, Val(GaugeTextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Offset", SqlDataType.float, Val(OffsetTextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Length", SqlDataType.float, Val(LengthTextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Width", SqlDataType.float, Val(WidthTextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Height", SqlDataType.float, Val(HeightTextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Depth", SqlDataType.float, Val(DepthTextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Thickness", SqlDataType.float, Val(ThicknessTextBox.Text), ParamDirection.Input, True)
        ' @Thickness2 repeats ThicknessTextBox and @Margin2 repeats MarginTextBox, so each pair
        ' always carries equal values.
        dbCmd.tambahParameter("@Thickness2", SqlDataType.float, Val(ThicknessTextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Margin2", SqlDataType.float, Val(MarginTextBox.Text), ParamDirection.Input, True)
        ' Fixed values: rates "0", empty notes and Status "Open" are sent regardless of form
        ' input.
        dbCmd.tambahParameter("@Rate", SqlDataType.float, "0", ParamDirection.Input, True)
        dbCmd.tambahParameter("@Note", SqlDataType.varchar, "", ParamDirection.Input, True)
        dbCmd.tambahParameter("@Code", SqlDataType.varchar, CodeTextBox.Text, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Note2", SqlDataType.varchar, "", ParamDirection.Input, True)
        dbCmd.tambahParameter("@Status", SqlDataType.varchar, "Open", ParamDirection.Input, True)
        dbCmd.tambahParameter("@TransId", SqlDataType.int, intIdTrans, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Remark", SqlDataType.varchar, Trim(RemarkTextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Rate2", SqlDataType.float, "0", ParamDirection.Input, True)
        dbCmd.tambahParameter("@Note3", SqlDataType.varchar, "", ParamDirection.Input, True)
        ' Value01 to Value22 and, further down, Int01 to Int07 are always sent as 0.
        dbCmd.tambahParameter("@Value01", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value02", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value03", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value04", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value05", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value06", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value07", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value08", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value09", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value10", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value11", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value12", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value13", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value14", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value15", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value16", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value17", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value18", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value19", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value20", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value21", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Value22", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Note4", SqlDataType.varchar, "", ParamDirection.Input, True)
        dbCmd.tambahParameter("@Flag", SqlDataType.int, 0, ParamDirection.Input, True)
        ' The machine name, the current time formatted with seconds, and the user from AppSettings
        ' record who saved the entry and when.
        dbCmd.tambahParameter("@Computer", SqlDataType.varchar, My.Computer.Name, ParamDirection.Input, True)
        dbCmd.tambahParameter("@CreatedAt", SqlDataType.DateTime, DateTime.Now.ToString(AppSettings.DateFormat & " HH:mm:ss"), ParamDirection.Input, True)
        dbCmd.tambahParameter("@UserName", SqlDataType.varchar, AppSettings.UserName, ParamDirection.Input, True)
        dbCmd.tambahParameter("@UserId", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        dbCmd.tambahParameter("@BaseAmount", SqlDataType.float, Val(BaseAmountTextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Adjust2", SqlDataType.float, Val(Adjust2TextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Adjust1", SqlDataType.float, Val(Adjust1TextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Adjust3", SqlDataType.float, Val(Adjust3TextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Fee3", SqlDataType.float, Val(Fee3TextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Fee2", SqlDataType.float, Val(Fee2TextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Fee1", SqlDataType.float, Val(Fee1TextBox.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Int01", SqlDataType.int, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Int02", SqlDataType.int, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Int03", SqlDataType.int, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Int04", SqlDataType.int, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Int05", SqlDataType.int, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Int06", SqlDataType.int, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Int07", SqlDataType.int, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Note5", SqlDataType.varchar, "", ParamDirection.Input, True)
        dbCmd.tambahParameter("@BranchId", SqlDataType.int, AppSettings.BranchId, ParamDirection.Input, True)
        dbCmd.eksekusi()

        ' The message appears only after eksekusi returns, so a failure in the procedure skips it
        ' and every later step.
        MsgBox("Nomor " & strTempNoPemindahan & " Sudah Dibuat", MsgBoxStyle.Information)

        ' TotalLabel now carries the transfer number for the rest of this method and for
        ' InsertDetailRows; every reader uses Val, so "57" gives 57 and non-numeric text gives 0.
        TotalLabel.Text = CStr(QueryTotalForId(intIdTrans))

        ' Every grid row is passed to SaveGridRow under the transfer number before any summary row
        ' is written.
        For i As Integer = 0 To ItemGrid.Rows.Count - 1
            SaveGridRow(CInt(Val(TotalLabel.Text)), i)
        Next

        ' Totals and counters are cleared here; their values when the UPDATE below runs are what
        ' get stored.
        dblKIKG = 0
        dblKIPLB = 0
        dblKIPBB = 0
        dblKOKG = 0
        _countExtra = 0
        _countPending = 0
        dblKOPBB = 0

        ' Only rows whose colBerat is above 0 get a summary row; a row with weight 0 or an empty
        ' cell is skipped.
        For i As Integer = 0 To ItemGrid.Rows.Count - 1
            If Val(ItemGrid.Rows(i).Cells("colBerat").Value) > 0 Then
                InsertSummaryRow(CInt(Val(TotalLabel.Text)), i)
            End If
        Next

        ' The header is written after the summary rows, and SubmitTotals runs only when RegionCode
        ' is "KG".
        InsertHeader(strNoLbm, StrGudang, intIdTrans, CInt(Val(TotalLabel.Text)))
        If AppSettings.RegionCode = "KG" Then
            SubmitTotals("8", CInt(Val(TotalLabel.Text)))
        End If

        ' Column mapping: Koli, Tonase and Pallet take dblKIKG, dblKIPLB and dblKIPBB, the KIKG
        ' column takes dblKOKG, and KIPBB takes _countExtra, for the row matching the transfer
        ' number.
        Sqlstr = "UPDATE tempnopemindahan " & _
  "SET Koli=" & dblKIKG & _
  ",Tonase=" & dblKIPLB & _
  ",Pallet=" & dblKIPBB & _
  ", KIKG=" & dblKOKG & _
  ", KIPBB=" & _countExtra & _
  " WHERE NoPemindahanInt= " & Val(TotalLabel.Text)
        dbCmd.fdtmSQL(Sqlstr)

        ' Only rows with colStatus "Baru" get detail rows; the grid row index i is passed as the
        ' first argument and matched against NoBaris, and CInt on an empty cell throws.
        For i As Integer = 0 To ItemGrid.Rows.Count - 1
            If ItemGrid.Rows(i).Cells("colStatus").Value = "Baru" Then
                InsertDetailRows(i, CInt(ItemGrid.Rows(i).Cells("colIdBarang").Value), CInt(ItemGrid.Rows(i).Cells("colJumlah").Value))
            End If
        Next

    End Sub

    ''' <summary>
    ''' Called from SubmitRecord with a grid row index, the row's colIdBarang and its colJumlah. It
    ''' saves every dtsTempTujuan row whose NoBaris equals that index.
    ''' </summary>
    Public Sub InsertDetailRows(ByVal intNoPemindahan As Integer, ByVal intCariLokasiBarang As Integer, ByVal intPilihNobaruBukanNMP As Integer)

        ' Every matching row is saved, so duplicate NoBaris values produce duplicate saves and no
        ' match saves nothing.
        For i As Integer = 0 To dtsTempTujuan.Rows.Count - 1
            If intNoPemindahan = dtsTempTujuan.Rows(i)("NoBaris") Then
                dbCmd.setPerintah("spSimpanPemindahan", CommandKind.StoredProcedure)
                ' Import, invoice, location and position values come from the matched
                ' dtsTempTujuan row.
                dbCmd.tambahParameter("@NoImportLocal", SqlDataType.varchar, dtsTempTujuan.Rows(i)("NoImportLocal"), ParamDirection.Input, True)
                dbCmd.tambahParameter("@NoKontrak", SqlDataType.varchar, "", ParamDirection.Input, True)
                dbCmd.tambahParameter("@InvoiceCodeLocal", SqlDataType.varchar, dtsTempTujuan.Rows(i)("InvoiceCodeLocal"), ParamDirection.Input, True)
                ' Colly and weights are fixed at 0 here; the real weights go to ringkasanstok
                ' through InsertSummaryRow.
                dbCmd.tambahParameter("@Colly", SqlDataType.float, 0, ParamDirection.Input, True)
                dbCmd.tambahParameter("@KGColly", SqlDataType.float, 0, ParamDirection.Input, True)
                dbCmd.tambahParameter("@BeratKotor", SqlDataType.float, 0, ParamDirection.Input, True)
                dbCmd.tambahParameter("@BeratNetto", SqlDataType.float, 0, ParamDirection.Input, True)
                dbCmd.tambahParameter("@LokasiGudang", SqlDataType.varchar, dtsTempTujuan.Rows(i)("LokasiGudang"), ParamDirection.Input, True)
                dbCmd.tambahParameter("@Keterangan", SqlDataType.varchar, "", ParamDirection.Input, True)
                dbCmd.tambahParameter("@PositionCode", SqlDataType.varchar, dtsTempTujuan.Rows(i)("PositionCode"), ParamDirection.Input, True)
                ' Production and product codes, sort type, source and status are fixed literals
                ' for every detail row of a transfer.
                dbCmd.tambahParameter("@ProductionCode", SqlDataType.varchar, "BB", ParamDirection.Input, True)
                dbCmd.tambahParameter("@ProductCode", SqlDataType.varchar, "BB", ParamDirection.Input, True)
                dbCmd.tambahParameter("@QtyOk", SqlDataType.float, 1, ParamDirection.Input, True)
                dbCmd.tambahParameter("@TonagePrice", SqlDataType.float, 1, ParamDirection.Input, True)
                dbCmd.tambahParameter("@AmountPrice", SqlDataType.float, 0, ParamDirection.Input, True)
                dbCmd.tambahParameter("@JualBeliKeJSON", SqlDataType.float, 0, ParamDirection.Input, True)
                dbCmd.tambahParameter("@JenisSortir", SqlDataType.varchar, "Bahan Baku", ParamDirection.Input, True)
                dbCmd.tambahParameter("@ContainerNo", SqlDataType.varchar, "", ParamDirection.Input, True)
                ' No image is stored; DBNull.Value is sent for the img parameter.
                dbCmd.tambahParameter("@Gambar", SqlDataType.img, DBNull.Value, ParamDirection.Input, True)
                dbCmd.tambahParameter("@Bnf", SqlDataType.int, 0, ParamDirection.Input, True)
                dbCmd.tambahParameter("@QualityLabel", SqlDataType.varchar, "", ParamDirection.Input, True)
                dbCmd.tambahParameter("@Aktif", SqlDataType.Bit, "0", ParamDirection.Input, True)
                dbCmd.tambahParameter("@Grd", SqlDataType.varchar, "", ParamDirection.Input, True)
                dbCmd.tambahParameter("@Rate", SqlDataType.float, 0, ParamDirection.Input, True)
                dbCmd.tambahParameter("@Sumber", SqlDataType.varchar, "Transfer", ParamDirection.Input, True)
                ' The item id arrives as an Integer but is sent through a varchar parameter.
                dbCmd.tambahParameter("@IdBarang", SqlDataType.varchar, intCariLokasiBarang, ParamDirection.Input, True)
                dbCmd.tambahParameter("@Status", SqlDataType.varchar, "Masuk", ParamDirection.Input, True)
                ' Price comes from the form's single UnitPriceTextBox, so every detail row of one
                ' save gets the same price.
                dbCmd.tambahParameter("@Harga", SqlDataType.float, Val(UnitPriceTextBox.Text), ParamDirection.Input, True)
                dbCmd.tambahParameter("@JmlHitam", SqlDataType.float, 0, ParamDirection.Input, True)
                dbCmd.tambahParameter("@JmlMerah", SqlDataType.float, 0, ParamDirection.Input, True)
                dbCmd.tambahParameter("@JmlPinkSA", SqlDataType.float, 0, ParamDirection.Input, True)
                dbCmd.tambahParameter("@WarnaPutih", SqlDataType.float, 0, ParamDirection.Input, True)
                dbCmd.tambahParameter("@JmlKuning", SqlDataType.float, 0, ParamDirection.Input, True)
                dbCmd.tambahParameter("@Lain", SqlDataType.float, 0, ParamDirection.Input, True)
                dbCmd.tambahParameter("@Trader", SqlDataType.float, 0, ParamDirection.Input, True)
                dbCmd.tambahParameter("@Susut", SqlDataType.float, 0, ParamDirection.Input, True)
                ' Quantity is the grid's colJumlah value passed in as the third argument.
                dbCmd.tambahParameter("@Jumlah", SqlDataType.float, intPilihNobaruBukanNMP, ParamDirection.Input, True)
                dbCmd.tambahParameter("@IdUser", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
                ' Transfer number and date here come from the dtsTempTujuan row, while the
                ' stokpemindahan insert below uses TotalLabel and EntryDatePicker.
                dbCmd.tambahParameter("@NoPemindahan", SqlDataType.varchar, dtsTempTujuan.Rows(i)("NoPemindahan"), ParamDirection.Input, True)
                dbCmd.tambahParameter("@TglPemindahan", SqlDataType.DateTime, dtsTempTujuan.Rows(i)("TglPemindahan"), ParamDirection.Input, True)
                dbCmd.tambahParameter("@NoPemindahanInt", SqlDataType.varchar, dtsTempTujuan.Rows(i)("NoPemindahanInt"), ParamDirection.Input, True)
                dbCmd.eksekusi()

                Dim intIdDetail As Integer = 0
                ' Takes the largest IdDetail for this KodeBarang as the row just saved, which
                ' holds only if no other detail row for that code is added in between.
                Sqlstr = "SELECT MAX(IdDetail) FROM detailpemindahan WHERE KodeBarang='" & Replace(Convert.ToString(dtsTempTujuan.Rows(i)("KodeBarang")), "'", "''") & "'"
                intIdDetail = CInt(dbCmd.ExecuteScalar(Sqlstr))
                ' Links the detail id to the transfer number from TotalLabel, with the entry date
                ' formatted as yyyy-MM-dd.
                Sqlstr = "INSERT INTO stokpemindahan (TglPemindahan, IdDetail, NoPemindahanInt) VALUES ('" & Format(EntryDatePicker.Value, "yyyy-MM-dd") & "', " & intIdDetail & ", " & Val(TotalLabel.Text) & ")"
                dbCmd.fdtmSQL(Sqlstr)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Writes one ringkasanstok row for the grid row at intBaris under book number intNoBukuStok,
    ''' taking its weight, packing, pallet, colly, location, grade and price from that row.
    ''' </summary>
    Public Sub InsertSummaryRow(ByVal intNoBukuStok As Integer, ByVal intBaris As Integer)

        ' When intStatus is 0, existing summary rows for this book and item id are removed
        ' first. A repeated save then replaces those rows instead of adding to them.
        If intStatus = 0 Then
            Sqlstr = "DELETE FROM ringkasanstok WHERE NoBukuStok=" & Val(intNoBukuStok) & " AND IdBarang=" & Val(ItemGrid.Rows(intBaris).Cells("colIdBarang").Value)
            dbCmd.fdtmSQL(Sqlstr)
        End If

        ' The count covers every row dated inside the AppSettings period, not just this book, and
        ' is taken after the optional delete; with 14 such rows the new row gets NoUrut 14.
        Sqlstr = "SELECT COUNT(*) FROM ringkasanstok WHERE Tanggal BETWEEN '" & Format(AppSettings.PeriodStart, "yyyy-MM-dd") & "' AND '" & Format(AppSettings.PeriodEnd, "yyyy-MM-dd") & "'"
        Dim intUrut As Integer = CInt(dbCmd.ExecuteScalar(Sqlstr))

        dbCmd.setPerintah("spSimpanRingkasan", CommandKind.StoredProcedure)
        dbCmd.tambahParameter("@NoBukuStok", SqlDataType.int, intNoBukuStok, ParamDirection.Input, True)
        dbCmd.tambahParameter("@NoUrut", SqlDataType.int, Val(intUrut), ParamDirection.Input, True)
        ' Uses the picker's display text rather than a formatted Value, so the date string follows
        ' the control's own format.
        dbCmd.tambahParameter("@Tanggal", SqlDataType.DateTime, EntryDatePicker.Text, ParamDirection.Input, True)
        ' Grid cells go through Val, so an empty cell gives 0.
        dbCmd.tambahParameter("@IdKemasan", SqlDataType.int, Val(ItemGrid.Rows(intBaris).Cells("colIdKemasan").Value), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Jenis", SqlDataType.varchar, "Stok", ParamDirection.Input, True)
        ' If colBeratNetto is DBNull the weight is 0; otherwise the colBeratNetto value is sent.
        ' If evaluates only the chosen branch, so Val never runs on a DBNull net cell.
        dbCmd.tambahParameter("@Berat", SqlDataType.float, If(IsDBNull(ItemGrid.Rows(intBaris).Cells("colBeratNetto").Value), 0, Val(ItemGrid.Rows(intBaris).Cells("colBeratNetto").Value)), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Pallet", SqlDataType.int, Val(ItemGrid.Rows(intBaris).Cells("colPallet").Value), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Colly", SqlDataType.float, Val(ItemGrid.Rows(intBaris).Cells("colColly").Value), ParamDirection.Input, True)
        ' CStr then Trim removes padding from location and grade; an empty cell gives an empty
        ' string.
        dbCmd.tambahParameter("@Lokasi", SqlDataType.varchar, Trim(CStr(ItemGrid.Rows(intBaris).Cells("colLokasi").Value)), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Satuan", SqlDataType.varchar, "Kg", ParamDirection.Input, True)
        dbCmd.tambahParameter("@Grade", SqlDataType.varchar, Trim(CStr(ItemGrid.Rows(intBaris).Cells("colGrade").Value)), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Harga", SqlDataType.float, Val(ItemGrid.Rows(intBaris).Cells("colHarga").Value), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Retur", SqlDataType.int, 0, ParamDirection.Input, True)
        ' Label values go through Val here, so an empty label sends 0.
        dbCmd.tambahParameter("@KeyId", SqlDataType.int, Val(KeyLabel.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@GroupId", SqlDataType.int, Val(GroupLabel.Text), ParamDirection.Input, True)
        dbCmd.tambahParameter("@Nilai1", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Nilai2", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Nilai3", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Nilai4", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Nilai5", SqlDataType.float, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Catatan1", SqlDataType.varchar, "", ParamDirection.Input, True)
        dbCmd.tambahParameter("@Catatan2", SqlDataType.varchar, "", ParamDirection.Input, True)
        dbCmd.tambahParameter("@Catatan3", SqlDataType.varchar, "", ParamDirection.Input, True)
        dbCmd.tambahParameter("@Tanda", SqlDataType.int, 0, ParamDirection.Input, True)
        dbCmd.tambahParameter("@Reference", SqlDataType.varchar, Trim(ReferenceTextBox.Text), ParamDirection.Input, True)
        ' IdBarang is the same colIdBarang value that the delete step matches on, which lets a
        ' repeated save replace this row.
        dbCmd.tambahParameter("@IdBarang", SqlDataType.int, Val(ItemGrid.Rows(intBaris).Cells("colIdBarang").Value), ParamDirection.Input, True)
        dbCmd.eksekusi()

    End Sub

End Class

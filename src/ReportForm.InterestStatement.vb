' Prints a paged, tab-separated interest statement from HistoryGrid to an open file number, and
' computes account balances and interest from debit and credit sums read with scalar queries. It
' also writes the ItemsGrid rows back through a stored procedure. PrintStatement walks the grid
' rows in order and prices each row by the day gap to the next row's date. It calls
' PrintPageHeader whenever its line counter passes 65. The balance functions share _accountKey and
' _customerKey: CalculateBalance assigns both, and GetBalanceDifference reads whatever values they
' last held. CalculateInterest calls BuildJournalEntries before it reads HistoryGrid.
Partial Public Class ReportForm
    Inherits Form

#Region "DEFINES"
#End Region

#Region "REPORT(HESAP KARTI)"
    ''' <summary>
    ''' Writes every HistoryGrid row to file number fl with PrintLine. nPage is only a text prefix
    ''' in the first column, and SH_DovizKuru is the yearly percentage used for each row's amount:
    ''' principal * SH_DovizKuru / 100 / 365 * days. The first row and the middle rows are priced,
    ''' and the last row prints the summary.
    ''' </summary>
    Public Sub PrintStatement(fl As Integer, nPage As Integer, SH_Plakasi As String, SH_DovizKuru As Double)
        Dim ToplamGun As Integer = 0, ToplamAnapara As Double = 0, ToplamTutar As Double = 0
        Dim Ganapara As Double = 0, Gtutar As Double = 0
        Dim iUsd As Double
        Dim i As Integer
        ' sy counts lines on the current page. Starting at 66 makes the check below print a header
        ' before any row, and each header resets it to 7.
        Dim sy As Integer = 66
        ' Passed to PrintPageHeader as SayfaNo; 0 selects the first-page header, which has no
        ' leading form feed. It is bumped after every header, so the printed page number follows
        ' it.
        Dim FaturaSayisi As Integer = 0
        _commandText = "Select KK_KurUsd From KurKegetir()"
        ' Val reads the leading numeric text of the scalar result, so text that does not start
        ' with a number yields 0 and zeroes every ToplamTutar below.
        iUsd = Val(_queryExecutor.ExecuteScalar(_commandText))

        If sy > 65 Then PrintPageHeader(fl, FaturaSayisi) : FaturaSayisi += 1 : sy = 7
        Dim SH_Tutari As Double = 0
        Dim SH_KDTutari As Double = 0
        ' Three branches: row 0, the last row, and every row in between. Rows 0 and the middle
        ' rows need row i + 1 for their day count.
        For i = 0 To HistoryGrid.Rows.Count - 1
            If i = 0 Then
                ' The cell is compared as text against "0", so row 0 takes the first path only
                ' when its SH_KDTutari is not exactly "0".
                If HistoryGrid.Rows(i).Cells("SH_KDTutari").Value <> "0" Then
                    ToplamGun = CDate(HistoryGrid.Rows(i + 1).Cells("HH_EvrakTarihi").Value).Subtract(CDate(HistoryGrid.Rows(i).Cells("HH_EvrakTarihi").Value)).Days
                    ' Example: SH_Tutari 10000, SH_DovizKuru 36 and 30 days give 10000 * 36 / 100
                    ' / 365 * 30 = 295.89. Format rounds it to two decimals as text, which is
                    ' converted back to Double on assignment.
                    ToplamAnapara = Format(Val(HistoryGrid.Rows(i).Cells("SH_Tutari").Value) * SH_DovizKuru / 100 / 365 * ToplamGun, "Currency")
                    ' Example: with iUsd 32, 295.89 * 32 / 100 = 94.6848, which is stored as
                    ' 94.68.
                    ToplamTutar = Format(ToplamAnapara * iUsd / 100, "Standard")
                    ' Gtutar and Ganapara accumulate across all priced rows and are printed only
                    ' in the last row's summary line.
                    Gtutar += ToplamTutar
                    Ganapara += ToplamAnapara
                    PrintLine(fl, Space(3) & ChrW(9) & AppSettings.PadText(nPage & "/A", 7) & AppSettings.PadText(Strings.Left(SH_Plakasi, 43), 43, False) & Space(5) & ChrW(9) & AppSettings.PadText(Format(Val(HistoryGrid.Rows(i).Cells("SH_Tutari").Value), "Standard"), 12) & "  " & AppSettings.PadText(Format(Val(HistoryGrid.Rows(i).Cells("SH_KDTutari").Value), "Standard"), 12) & ChrW(9) & Space(17) & AppSettings.PadText(ToplamGun, 3) & "  " & AppSettings.PadText(ToplamAnapara, 9) & ChrW(9) & AppSettings.PadText(iUsd, 5) & "  " & AppSettings.PadText(ToplamTutar, 10) & ChrW(9))
                    ' Keeps row 0's amounts so the summary can subtract them from the last row.
                    ' When row 0 takes the Else path, both stay 0 and nothing is subtracted.
                    SH_Tutari = Val(HistoryGrid.Rows(i).Cells("SH_Tutari").Value)
                    SH_KDTutari = Val(HistoryGrid.Rows(i).Cells("SH_KDTutari").Value)

                    sy += 1
                    If sy > 65 Then PrintPageHeader(fl, FaturaSayisi) : FaturaSayisi += 1 : sy = 7
                Else
                    ' Here the period runs from this row's KD_BasTarihi, not its HH_EvrakTarihi,
                    ' to the next row's HH_EvrakTarihi, and the principal is KD_Tutari.
                    ToplamGun = CDate(HistoryGrid.Rows(i + 1).Cells("HH_EvrakTarihi").Value).Subtract(CDate(HistoryGrid.Rows(i).Cells("KD_BasTarihi").Value)).Days
                    ToplamAnapara = Format(Val(HistoryGrid.Rows(i).Cells("KD_Tutari").Value) * SH_DovizKuru / 100 / 365 * ToplamGun, "Standard")
                    ToplamTutar = Format(ToplamAnapara * iUsd / 100, "Standard")
                    Gtutar += ToplamTutar
                    Ganapara += ToplamAnapara
                    ' A "KD" label line with only KD_Tutari is printed, then the full detail line,
                    ' then the description line, with a page check after each one.
                    PrintLine(fl, Space(3) & ChrW(9) & AppSettings.PadText(nPage & "KD", 7) & AppSettings.PadText(Strings.Left(SH_Plakasi, 43), 43, False) & Space(5) & ChrW(9) & AppSettings.PadText("", 12) & "  " & AppSettings.PadText(Format(Val(HistoryGrid.Rows(i).Cells("KD_Tutari").Value), "Standard"), 12) & ChrW(9))
                    sy += 1
                    If sy > 65 Then PrintPageHeader(fl, FaturaSayisi) : FaturaSayisi += 1 : sy = 7

                    PrintLine(fl, Space(3) & AppSettings.PadText(HistoryGrid.Rows(i).Cells("HH_EvrakNo").Value, 10, False) & ChrW(9) & AppSettings.PadText(Strings.Left(HistoryGrid.Rows(i).Cells("HH_CariKodu").Value, 10), 10, False) & ChrW(9) & AppSettings.PadText(Strings.Left(HistoryGrid.Rows(i).Cells("HH_CariTanimi").Value, 40), 40, False) & ChrW(9) & AppSettings.PadText(Format(Val(HistoryGrid.Rows(i).Cells("SH_Tutari").Value), "Standard"), 13) & ChrW(9) & AppSettings.PadText(Format(Val(HistoryGrid.Rows(i).Cells("SH_KDTutari").Value), "Standard"), 13) & ChrW(9) & AppSettings.PadText(HistoryGrid.Rows(i).Cells("KD_Tutari").Value, 16) & ChrW(9) & AppSettings.PadText(ToplamGun, 3) & ChrW(9) & AppSettings.PadText(ToplamAnapara, 9) & ChrW(9) & AppSettings.PadText(iUsd, 5) & "  " & AppSettings.PadText(ToplamTutar, 10))
                    sy += 1
                    If sy > 65 Then PrintPageHeader(fl, FaturaSayisi) : FaturaSayisi += 1 : sy = 7
                    ' ChrW(13) returns to the start of the line, so the description, cut and
                    ' padded to 70 characters, prints from the left edge instead of after the
                    ' spacing.
                    PrintLine(fl, Space(3) & Space(10) & ChrW(9) & Space(10) & ChrW(13) & AppSettings.PadText(Strings.Left(HistoryGrid.Rows(i).Cells("HH_DetayAciklama").Value, 70), 70, False))
                    sy += 1
                    If sy > 65 Then PrintPageHeader(fl, FaturaSayisi) : FaturaSayisi += 1 : sy = 7
                End If

            ElseIf i = HistoryGrid.Rows.Count - 1 Then
                ' The last row is never priced, because there is no following row to measure days
                ' against. It produces a blank line, the totals line and one HH_Uh-dependent line.
                PrintLine(fl, Space(3) & ChrW(9))
                sy += 1
                If sy > 65 Then PrintPageHeader(fl, FaturaSayisi) : FaturaSayisi += 1 : sy = 7
                ' Prints the last row's KD_Tutari minus row 0's SH_Tutari, and its SH_KDTutari
                ' minus row 0's SH_KDTutari, followed by the accumulated Ganapara and Gtutar.
                PrintLine(fl, Space(3) & AppSettings.PadText("", 10, False) & "  " & AppSettings.PadText("", 10, False) & ChrW(9) & AppSettings.PadText("", 40, False) & ChrW(9) & AppSettings.PadText(Format(Val(HistoryGrid.Rows(i).Cells("KD_Tutari").Value) - SH_Tutari, "Standard"), 13) & ChrW(9) & AppSettings.PadText(Format(Val(HistoryGrid.Rows(i).Cells("SH_KDTutari").Value) - SH_KDTutari, "Standard"), 13) & AppSettings.PadText("", 24) & AppSettings.PadText(Ganapara, 10) & Space(8) & AppSettings.PadText(Gtutar, 10))
                sy += 1
                If sy > 65 Then PrintPageHeader(fl, FaturaSayisi) : FaturaSayisi += 1 : sy = 7

                ' Strings.Right returns the whole string when it is shorter than two characters.
                ' So the one-letter cases match only when HH_Uh is exactly "A" or "T", and every
                ' other value goes to Case Else.
                Select Case Strings.Right(HistoryGrid.Rows(i).Cells("HH_Uh").Value, 2)
                    Case "A"
                        ' "A" puts KD_Tutari in the left amount column, "T" puts HH_Uh itself in
                        ' the right column, and anything else puts SH_Tutari in the right column.
                        PrintLine(fl, Space(3) & AppSettings.PadText("", 50, False) & Space(5) & ChrW(9) & AppSettings.PadText(HistoryGrid.Rows(i).Cells("KD_Tutari").Value, 15) & "  " & AppSettings.PadText("", 12) & ChrW(9))
                        sy += 1
                        If sy > 65 Then PrintPageHeader(fl, FaturaSayisi) : FaturaSayisi += 1 : sy = 7
                    Case "T"
                        PrintLine(fl, Space(3) & AppSettings.PadText("", 50, False) & Space(5) & ChrW(9) & AppSettings.PadText("", 12) & "  " & AppSettings.PadText(HistoryGrid.Rows(i).Cells("HH_Uh").Value, 15) & ChrW(9))
                        sy += 1
                        If sy > 65 Then PrintPageHeader(fl, FaturaSayisi) : FaturaSayisi += 1 : sy = 7
                    Case Else
                        PrintLine(fl, Space(3) & AppSettings.PadText("", 50, False) & Space(5) & ChrW(9) & AppSettings.PadText("", 12) & "  " & AppSettings.PadText(HistoryGrid.Rows(i).Cells("SH_Tutari").Value, 15) & ChrW(9))
                        sy += 1
                        If sy > 65 Then PrintPageHeader(fl, FaturaSayisi) : FaturaSayisi += 1 : sy = 7
                End Select

            Else
                ' Middle rows measure days between their own HH_EvrakTarihi and the next row's,
                ' and take the principal from KD_Tutari.
                ToplamGun = CDate(HistoryGrid.Rows(i + 1).Cells("HH_EvrakTarihi").Value).Subtract(CDate(HistoryGrid.Rows(i).Cells("HH_EvrakTarihi").Value)).Days
                ToplamAnapara = Format(Val(HistoryGrid.Rows(i).Cells("KD_Tutari").Value) * SH_DovizKuru / 100 / 365 * ToplamGun, "Standard")
                ToplamTutar = Format(ToplamAnapara * iUsd / 100, "Standard")
                Gtutar += ToplamTutar
                Ganapara += ToplamAnapara
                ' Unlike the row-0 detail line, this column shows HH_Uh where that line shows
                ' KD_Tutari.
                PrintLine(fl, Space(3) & AppSettings.PadText(HistoryGrid.Rows(i).Cells("HH_EvrakNo").Value, 10, False) & ChrW(9) & AppSettings.PadText(Strings.Left(HistoryGrid.Rows(i).Cells("HH_CariKodu").Value, 10), 10, False) & "  " & AppSettings.PadText(Strings.Left(HistoryGrid.Rows(i).Cells("HH_CariTanimi").Value, 40), 40, False) & ChrW(9) & AppSettings.PadText(Format(Val(HistoryGrid.Rows(i).Cells("SH_Tutari").Value), "Standard"), 13) & ChrW(9) & AppSettings.PadText(Format(Val(HistoryGrid.Rows(i).Cells("SH_KDTutari").Value), "Standard"), 13) & ChrW(9) & AppSettings.PadText(HistoryGrid.Rows(i).Cells("HH_Uh").Value, 16) & "  " & AppSettings.PadText(ToplamGun, 3) & ChrW(9) & AppSettings.PadText(ToplamAnapara, 9) & ChrW(9) & AppSettings.PadText(iUsd, 5) & "  " & AppSettings.PadText(ToplamTutar, 10))
                sy += 1
                If sy > 65 Then PrintPageHeader(fl, FaturaSayisi) : FaturaSayisi += 1 : sy = 7
                PrintLine(fl, Space(3) & Space(10) & ChrW(9) & Space(10) & ChrW(13) & AppSettings.PadText(Strings.Left(HistoryGrid.Rows(i).Cells("HH_DetayAciklama").Value, 70), 70, False))
                sy += 1
                If sy > 65 Then PrintPageHeader(fl, FaturaSayisi) : FaturaSayisi += 1 : sy = 7
            End If
        Next
        ' Form feed ends the final page; headers for later pages emit their own form feed first.
        PrintLine(fl, ChrW(12))
    End Sub

    ''' <summary>
    ''' SayfaNo is passed ByVal, so the increment here only changes the printed number, which is
    ''' SayfaNo + 1. The caller advances its own counter. The first-page branch writes exactly 7
    ''' lines, which matches the reset of sy to 7.
    ''' </summary>
    Sub PrintPageHeader(fl As Integer, SayfaNo As Integer)

        ' Page 0 skips the form feed because nothing has been printed yet. Every later page starts
        ' with ChrW(12) to eject the previous one.
        If SayfaNo = 0 Then
            SayfaNo += 1
            PrintLine(fl, ChrW(18))
            PrintLine(fl, Space(3) & Strings.Left(AppSettings.CompanyName, 80))

            ' Shows the raw text of both date pickers and the current clock time, so every page
            ' header carries the moment it was printed.
            PrintLine(fl, Space(3) & "DÖKÜMTARİHİ: " & FromDatePicker.Text & "  -  " & ToDatePicker.Text & "     SAYFA: " & SayfaNo & "     TARİH: " & DateTime.Now)
            PrintLine(fl, ChrW(15))
            PrintLine(fl, Space(3) & "------------------------------------------------------------------------------------------------------------------------")
            PrintLine(fl, Space(3) & "EVRAK NO  CARİ KODU   CARİ TANIMI                               SH TUTARI     KD TUTARI     UH               GÜN ANAPARA   KUR   TUTAR")
            PrintLine(fl, Space(3) & "------------------------------------------------------------------------------------------------------------------------")
        Else
            PrintLine(fl, ChrW(12))
            SayfaNo += 1
            PrintLine(fl, ChrW(18))
            PrintLine(fl, Space(3) & Strings.Left(AppSettings.CompanyName, 80))

            PrintLine(fl, Space(3) & "DÖKÜMTARİHİ: " & FromDatePicker.Text & "  -  " & ToDatePicker.Text & "     SAYFA: " & SayfaNo & "     TARİH: " & DateTime.Now)
            PrintLine(fl, ChrW(15))
            PrintLine(fl, Space(3) & "------------------------------------------------------------------------------------------------------------------------")
            PrintLine(fl, Space(3) & "EVRAK NO  CARİ KODU   CARİ TANIMI                               SH TUTARI     KD TUTARI     UH               GÜN ANAPARA   KUR   TUTAR")
            PrintLine(fl, Space(3) & "------------------------------------------------------------------------------------------------------------------------")
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Replaces the whole SH_KD_Faiz_Hesaplama table with the ItemsGrid rows.
    ''' </summary>
    Public Sub SaveLineItems()

        ' The table is emptied first, so after the loop it holds only the rows from this call.
        _commandText = "Delete From SH_KD_Faiz_Hesaplama"
        _queryExecutor.ExecuteNonQuery(_commandText)

        ' Stops at Count - 2, so the final grid row is never saved. An empty cell whose Value is
        ' Nothing makes ToString throw and ends the loop part-way, after the table has already
        ' been emptied.
        For i = 0 To ItemsGrid.Rows.Count - 2
            ' Each row builds and runs a fresh command of the stored procedure that shares the
            ' table's name.
            _queryExecutor.BeginCommand("SH_KD_Faiz_Hesaplama", CommandKind.StoredProcedure)
            _queryExecutor.AddParameter("HH_EvrakNo", SqlDataType.int, ItemsGrid.Rows(i).Cells("HH_EvrakNo").Value.ToString, ParamDirection.Input, True)
            _queryExecutor.AddParameter("HH_SeriNo", SqlDataType.int, ItemsGrid.Rows(i).Cells("HH_SeriNo").Value.ToString, ParamDirection.Input, True)
            _queryExecutor.AddParameter("HH_Tutari", SqlDataType.float, ItemsGrid.Rows(i).Cells("HH_Tutari").Value.ToString, ParamDirection.Input, True)
            _queryExecutor.AddParameter("HH_DIslem", SqlDataType.float, ItemsGrid.Rows(i).Cells("HH_DIslem").Value.ToString, ParamDirection.Input, True)
            _queryExecutor.AddParameter("SH_KDTutari", SqlDataType.float, ItemsGrid.Rows(i).Cells("SH_KDTutari").Value.ToString, ParamDirection.Input, True)
            _queryExecutor.AddParameter("KD_Tutari", SqlDataType.float, ItemsGrid.Rows(i).Cells("KD_Tutari").Value.ToString, ParamDirection.Input, True)
            _queryExecutor.AddParameter("HH_KDTutari", SqlDataType.float, ItemsGrid.Rows(i).Cells("HH_KDTutari").Value.ToString, ParamDirection.Input, True)
            _queryExecutor.AddParameter("Fark_Tutari", SqlDataType.float, ItemsGrid.Rows(i).Cells("Fark_Tutari").Value.ToString, ParamDirection.Input, True)
            _queryExecutor.AddParameter("SH_Tutari", SqlDataType.float, ItemsGrid.Rows(i).Cells("SH_Tutari").Value.ToString, ParamDirection.Input, True)
            _queryExecutor.AddParameter("HH_Kur", SqlDataType.float, ItemsGrid.Rows(i).Cells("HH_Kur").Value.ToString, ParamDirection.Input, True)
            ' The date range comes from the picker text and is the same for every row, and
            ' HH_Uzerine is always "KD".
            _queryExecutor.AddParameter("KD_BasTarihi", SqlDataType.DateTime, FromDatePicker.Text, ParamDirection.Input, True)
            _queryExecutor.AddParameter("KD_BitTarihi", SqlDataType.DateTime, ToDatePicker.Text, ParamDirection.Input, True)
            _queryExecutor.AddParameter("HH_Uzerine", SqlDataType.varchar, "KD", ParamDirection.Input, True)
            _queryExecutor.ExecuteCommand()
        Next

    End Sub

    ''' <summary>
    ''' Follows the PrintPageHeader pattern: page 0 prints without a form feed, and the page number
    ''' shown is SayfaNo + 1. This header is 9 lines long and formats the dates from the pickers'
    ''' Value rather than their text.
    ''' </summary>
    Sub PrintSummaryHeader(fl As Integer, SayfaNo As Integer)

        If SayfaNo = 0 Then
            SayfaNo += 1
            PrintLine(fl, ChrW(18))
            PrintLine(fl, Strings.Left(AppSettings.CompanyName, 80))
            PrintLine(fl, AppSettings.CompanyAddress)
            PrintLine(fl, "CARİ HESAP ÖZETİ")
            PrintLine(fl, ChrW(15))
            PrintLine(fl, AppSettings.PadText("TARİH ARALIĞI: " & FromDatePicker.Value & " - " & ToDatePicker.Value, 50, False) & AppSettings.PadText("SAYFA: " & SayfaNo, 25))
            PrintLine(fl, StrDup(80, "-"))
            PrintLine(fl, "HESAP                                   BORÇ          ALACAK        BAKİYE")
            PrintLine(fl, StrDup(80, "-"))
        Else
            PrintLine(fl, ChrW(12))
            SayfaNo += 1
            PrintLine(fl, ChrW(18))
            PrintLine(fl, Strings.Left(AppSettings.CompanyName, 80))
            PrintLine(fl, AppSettings.CompanyAddress)
            PrintLine(fl, "CARİ HESAP ÖZETİ")
            PrintLine(fl, ChrW(15))
            PrintLine(fl, AppSettings.PadText("TARİH ARALIĞI: " & FromDatePicker.Value & " - " & ToDatePicker.Value, 50, False) & AppSettings.PadText("SAYFA: " & SayfaNo, 25))
            PrintLine(fl, StrDup(80, "-"))
            PrintLine(fl, "HESAP                                   BORÇ          ALACAK        BAKİYE")
            PrintLine(fl, StrDup(80, "-"))
        End If

    End Sub

    ''' <summary>
    ''' Returns the size of the gap between total debits and total credits, with the sign dropped.
    ''' Account movements are filtered by _accountKey and HH_Iptal = 0, and invoice movements by
    ''' dates from _customerKey to AppSettings.PeriodEnd.
    ''' </summary>
    Public Function GetBalanceDifference(accountId As Integer) As Double
        _commandText = "Select Sum(HH_Borc) From HesapHareketleri Where HH_HesapKodu='" & _accountKey & "' And HH_CariId=" & accountId & " And HH_Iptal=0"
        ' Each Sum is read as text and passed through Val and Format, so empty text becomes 0 and
        ' the value is rounded to two decimals.
        Dim borc As Double = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_commandText).ToString), "Standard"))
        _commandText = "Select Sum(HH_Alacak) From HesapHareketleri Where HH_HesapKodu='" & _accountKey & "' And HH_CariId=" & accountId & " And HH_Iptal=0"
        Dim alacak As Double = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_commandText).ToString), "Standard"))
        _commandText = "Select Sum(FH_Borc) From FaturaHareketleri Where FH_CariId=" & accountId & " And FH_Tarih>='" & _customerKey & "' And FH_Tarih<='" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & "'"
        Dim faturaBorc As Double = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_commandText).ToString), "Standard"))
        _commandText = "Select Sum(FH_Alacak) From FaturaHareketleri Where FH_CariId=" & accountId & " And FH_Tarih>='" & _customerKey & "' And FH_Tarih<='" & Format(AppSettings.PeriodEnd, AppSettings.DateFormat) & "'"
        Dim faturaAlacak As Double = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_commandText).ToString), "Standard"))
        ' Example: borc 1000 + faturaBorc 500 against alacak 1200 + faturaAlacak 0 returns 300.
        ' The reverse totals also return 300, so the caller cannot tell which side is larger.
        If borc + faturaBorc > alacak + faturaAlacak Then
            Return CDbl(Format(borc + faturaBorc - (alacak + faturaAlacak), "Standard"))
        End If
        If alacak + faturaAlacak > borc + faturaBorc Then
            Return CDbl(Format(alacak + faturaAlacak - (borc + faturaBorc), "Standard"))
        End If
        ' Equal totals return 0. The final Return is reached only if a comparison fails, such as
        ' when a total is NaN.
        If borc + faturaBorc = alacak + faturaAlacak Then
            Return CDbl(Format(0, "Standard"))
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Assigns the shared _accountKey from the UserData row at the selected index of
    ''' SessionInfo.CurrentRole, and _customerKey from PeriodStart. It returns a signed balance,
    ''' positive when debits exceed credits. Invoice sums end at ToDatePicker.Value rather than
    ''' PeriodEnd.
    ''' </summary>
    Public Function CalculateBalance(accountId As Integer) As Double
        _accountKey = CStr(AppSettings.UserData.Tables(0).Rows(CInt(My.Forms.SessionInfo.CurrentRole.SelectedIndex)).Item("HesapKodu"))
        _customerKey = Format(AppSettings.PeriodStart, AppSettings.DateFormat)
        _commandText = "Select Sum(HH_Borc) From HesapHareketleri Where HH_HesapKodu='" & _accountKey & "' And HH_CariId=" & accountId & " And HH_Iptal=0"
        Dim borc As Double = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_commandText).ToString), "Standard"))
        _commandText = "Select Sum(HH_Alacak) From HesapHareketleri Where HH_HesapKodu='" & _accountKey & "' And HH_CariId=" & accountId & " And HH_Iptal=0"
        Dim alacak As Double = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_commandText).ToString), "Standard"))
        _commandText = "Select Sum(FH_Borc) From FaturaHareketleri Where FH_CariId=" & accountId & " And FH_Tarih>='" & _customerKey & "' And FH_Tarih<='" & Format(ToDatePicker.Value, AppSettings.DateFormat) & "'"
        Dim faturaBorc As Double = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_commandText).ToString), "Standard"))
        _commandText = "Select Sum(FH_Alacak) From FaturaHareketleri Where FH_CariId=" & accountId & " And FH_Tarih>='" & _customerKey & "' And FH_Tarih<='" & Format(ToDatePicker.Value, AppSettings.DateFormat) & "'"
        Dim faturaAlacak As Double = CDbl(Format(Val(_queryExecutor.ExecuteScalar(_commandText).ToString), "Standard"))
        ' Example: borc 1000, alacak 1200, faturaBorc 500 and faturaAlacak 0 give 1000 - 1200 +
        ' 500 - 0 = 300; swapping the sides gives -300.
        Return CDbl(Format(borc - alacak + faturaBorc - faturaAlacak, "Standard"))
    End Function

    ''' <summary>
    ''' Calls BuildJournalEntries before reading HistoryGrid. For every row except the last, it then
    ''' computes interest on SH_Tutari less interest on SH_KDTutari, from the row's date up to
    ''' ToDatePicker, and returns the sum.
    ''' </summary>
    Public Function CalculateInterest(accountId As Integer, rate As Double) As Double
        BuildJournalEntries(accountId)
        Dim days As Integer = 0
        Dim interest As Double = 0
        Dim total As Double = 0
        For i As Integer = 0 To HistoryGrid.Rows.Count - 1
            If i <> HistoryGrid.Rows.Count - 1 Then
                ' Days run from each row's own date to the end-date picker, not to the next row as
                ' in PrintStatement. A row dated after that picker gives negative days and reduces
                ' the total.
                days = ToDatePicker.Value.Subtract(CDate(HistoryGrid.Rows(i).Cells("HH_EvrakTarihi").Value)).Days
                interest = CDbl(Format(Val(HistoryGrid.Rows(i).Cells("SH_Tutari").Value) * rate / 100 / 365 * days, "Standard"))
                ' Example: SH_Tutari 10000, SH_KDTutari 2000, rate 36 and 30 days give 295.89 -
                ' 59.18 = 236.71 for that row.
                interest -= CDbl(Format(Val(HistoryGrid.Rows(i).Cells("SH_KDTutari").Value) * rate / 100 / 365 * days, "Currency"))
                total += interest
            End If
        Next
        Return total
    End Function

End Class

Partial Public Class ReportForm10
    Inherits System.Windows.Forms.Form

    Friend FilterCombo As System.Windows.Forms.ComboBox
    Friend ResultGrid2 As System.Windows.Forms.DataGridView
    Friend GridControl2 As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' file is an already open file number. hal is printed in each BY/CL label, rt is cut to 43
    ''' characters, and kurs scales every interest rate. Interest is value * kurs / 100 / 365 *
    ''' days, and the formatted string is converted back to Double. For example, 1000000 at kurs 12
    ''' over 30 days gives 9863.01, which rounds to 9863.
    ''' </summary>
    Sub PrintAccountSection(ByVal file As Integer, ByVal hal As Integer, ByVal rt As String, ByVal kurs As Double)
        Dim cek As Integer = 0
        Dim n As Double = 0
        Dim jmlhr As Double = 0
        Dim ttl As Double = 0
        Dim ppn As Double = 0
        Dim ttlpj As Double = 0
        ' Starting at 66 makes the check below fire at once, so WriteFooterSection(file, 0) is
        ' written before any row. After each call, h advances and baris resets to 7. Lines printed
        ' at counts 7 to 65 fit on a page, which is 59 body lines.
        Dim baris As Integer = 66
        Dim h As Integer = 0
        _commandText = "Select * From PR"
        ' The single value returned here is used as the percentage ttl for every row's ppn.
        ttl = _dataAccess.ReadValue(_commandText)
        If baris > 65 Then
            WriteFooterSection(file, h)
            h = h + 1
            baris = 7
        End If
        ' These hold the first row's Column18 and Column15, but only when that row is SALDO AWAL.
        ' The closing row subtracts them. Otherwise they stay 0 and the closing row prints its raw
        ' values.
        Dim jmlhr1 As Double = 0
        Dim ppn1 As Double = 0
        ' Row 0 is the opening entry and the last row prints the rounding summary. Every row in
        ' between prints two lines. A grid with one row never reaches the summary branch, so no
        ' totals are printed for it.
        For a As Integer = 0 To GridControl2.Rows.Count - 1
            If a = 0 Then
                If GridControl2.Rows(a).Cells("coldes").Value = "SALDO AWAL" Then
                    ' Days run from this row's Column13 date to the next row's. With no next row
                    ' the day count is 0.
                    cek = If(a + 1 < GridControl2.Rows.Count, CDate(GridControl2.Rows(a + 1).Cells("Column13").Value).Subtract(CDate(GridControl2.Rows(a).Cells("Column13").Value)).Days, 0)
                    ' The rate is rounded to a whole number with "0". The ppn below uses ttl as a
                    ' percent: with n 9863 and ttl 10, 986.3 rounds to 986.
                    n = Format((Val(GridControl2.Rows(a).Cells("Column19").Value) * kurs / 100 / 365 * cek), "0")
                    ppn = Format(n * ttl / 100, "0")
                    jmlhr += n
                    ttlpj += ppn

                    PrintLine(file, Space(3) & "BY." & AppSettings.PadText(CStr(hal) & "/", 7, True) & AppSettings.PadText(Microsoft.VisualBasic.Left(rt, 43), 43, False) & Space(5) & ": " & AppSettings.PadText(Format(Val(GridControl2.Rows(a).Cells("Column9").Value), sDFormat), 12, True) & "/" & AppSettings.PadText(Format(Val(GridControl2.Rows(a).Cells("Column15").Value), sDFormatx), 12, True) & "/" & Space(17) & AppSettings.PadText(CStr(cek), 3, True) & "/" & AppSettings.PadText(CStr(n), 9, True) & "/" & AppSettings.PadText(CStr(ttl), 5, True) & "/" & AppSettings.PadText(CStr(ppn), 10, True) & "/")
                    jmlhr1 = Val(GridControl2.Rows(a).Cells("Column18").Value)
                    ppn1 = Val(GridControl2.Rows(a).Cells("Column15").Value)
                    baris += 1
                    If baris > 65 Then
                        WriteFooterSection(file, h)
                        h = h + 1
                        baris = 7
                    End If
                Else
                    ' When the opening row is not SALDO AWAL, the rate comes from Column21 and
                    ' rounding uses sDFormat instead of "0".
                    cek = If(a + 1 < GridControl2.Rows.Count, CDate(GridControl2.Rows(a + 1).Cells("Column13").Value).Subtract(CDate(GridControl2.Rows(a).Cells("Column13").Value)).Days, 0)
                    n = Format((Val(GridControl2.Rows(a).Cells("Column21").Value) * kurs / 100 / 365 * cek), sDFormat)
                    ppn = Format((n * ttl / 100), sDFormat)
                    jmlhr += n
                    ttlpj += ppn
                    ' The CL label leaves the first amount column blank, unlike the BY line, and
                    ' only Column15 is shown.
                    PrintLine(file, Space(3) & "CL." & AppSettings.PadText(CStr(hal) & "/", 7, True) & AppSettings.PadText(Microsoft.VisualBasic.Left(rt, 43), 43, False) & Space(5) & ": " & AppSettings.PadText("", 12, True) & "/" & AppSettings.PadText(Format(Val(GridControl2.Rows(a).Cells("Column15").Value), sDFormat), 12, True) & "/")
                    baris += 1
                    If baris > 65 Then
                        WriteFooterSection(file, h)
                        h = h + 1
                        baris = 7
                    End If
                    ' This detail line repeats cek, n, ttl and ppn after the row's own amounts so
                    ' the computation can be read off the page.
                    PrintLine(file, Space(3) & AppSettings.PadText(CStr(GridControl2.Rows(a).Cells("Column20").Value), 10, False) & "/" & AppSettings.PadText(Microsoft.VisualBasic.Left(CStr(GridControl2.Rows(a).Cells("Column12").Value), 10), 10, False) & "/" & AppSettings.PadText(Microsoft.VisualBasic.Left(CStr(GridControl2.Rows(a).Cells("Column14").Value), 40), 40, False) & ": " & AppSettings.PadText(Format(Val(GridControl2.Rows(a).Cells("Column18").Value), sDFormat), 13, True) & "/" & AppSettings.PadText(Format(Val(GridControl2.Rows(a).Cells("Column22").Value), sDFormat), 13, True) & "/" & AppSettings.PadText(CStr(GridControl2.Rows(a).Cells("Column19").Value), 16, True) & "/" & AppSettings.PadText(CStr(cek), 3, True) & "/" & AppSettings.PadText(CStr(n), 9, True) & "/" & AppSettings.PadText(CStr(ttl), 5, True) & "/" & AppSettings.PadText(CStr(ppn), 10, True))
                    baris += 1
                    If baris > 65 Then
                        WriteFooterSection(file, h)
                        h = h + 1
                        baris = 7
                    End If
                    ' The description is cut to 70 characters on its own indented line.
                    PrintLine(file, Space(3) & Space(10) & "/" & Space(10) & ": " & AppSettings.PadText(Microsoft.VisualBasic.Left(CStr(GridControl2.Rows(a).Cells("Column16").Value), 70), 70, False))
                    baris += 1
                    If baris > 65 Then
                        WriteFooterSection(file, h)
                        h = h + 1
                        baris = 7
                    End If
                End If
            Else
                ' The last row adds no interest of its own. It only prints the accumulated totals
                ' jmlhr and ttlpj with the rounding differences.
                If a = GridControl2.Rows.Count - 1 Then
                    PrintLine(file, Space(3) & "PEMBULATAN SALDO:")
                    baris += 1
                    If baris > 65 Then
                        WriteFooterSection(file, h)
                        h = h + 1
                        baris = 7
                    End If
                    ' Each difference is the closing amount minus the opening amount. For example,
                    ' Column9 5000000 minus a jmlhr1 of 4000000 prints 1000000.
                    PrintLine(file, Space(3) & AppSettings.PadText("", 10, False) & "/" & AppSettings.PadText("", 10, False) & "/" & AppSettings.PadText("", 40, False) & ": " & AppSettings.PadText(Format(Val(GridControl2.Rows(a).Cells("Column9").Value) - jmlhr1, sDFormat), 13, True) & ": " & AppSettings.PadText(Format(Val(GridControl2.Rows(a).Cells("Column11").Value) - ppn1, sDFormatx), 13, True) & AppSettings.PadText("", 24, True) & AppSettings.PadText(CStr(jmlhr), 10, True) & Space(8) & AppSettings.PadText(CStr(ttlpj), 10, True))
                    baris += 1
                    If baris > 65 Then
                        WriteFooterSection(file, h)
                        h = h + 1
                        baris = 7
                    End If
                    ' The last two characters of Column19 decide where the transfer text goes.
                    ' "SF" and "IR" place Column19 in different positions, and any other ending
                    ' prints Column25 after Tgl.Trf.
                    Select Case Microsoft.VisualBasic.Right(CStr(GridControl2.Rows(a).Cells("Column19").Value), 2)
                        Case "SF"
                            PrintLine(file, Space(3) & AppSettings.PadText("", 50, False) & Space(5) & "Tgl.Trf" & AppSettings.PadText(CStr(GridControl2.Rows(a).Cells("Column19").Value), 15, True) & ", Rp. " & AppSettings.PadText("", 12, True) & ", Rp. ")
                            baris += 1
                            If baris > 65 Then
                                WriteFooterSection(file, h)
                                h = h + 1
                                baris = 7
                            End If
                        Case "IR"
                            PrintLine(file, Space(3) & AppSettings.PadText("", 50, False) & Space(5) & "Rp. " & AppSettings.PadText("", 12, True) & "Jml.Trf" & AppSettings.PadText(CStr(GridControl2.Rows(a).Cells("Column19").Value), 15, True) & ", Rp. ")
                            baris += 1
                            If baris > 65 Then
                                WriteFooterSection(file, h)
                                h = h + 1
                                baris = 7
                            End If
                        Case Else
                            PrintLine(file, Space(3) & AppSettings.PadText("", 50, False) & Space(5) & "Rp. " & AppSettings.PadText("", 12, True) & "Tgl.Trf" & AppSettings.PadText(CStr(GridControl2.Rows(a).Cells("Column25").Value), 15, True) & ", Rp. ")
                            baris += 1
                            If baris > 65 Then
                                WriteFooterSection(file, h)
                                h = h + 1
                                baris = 7
                            End If
                    End Select
                Else
                    ' Middle rows count days from this row's Column17 to the next row's Column13.
                    ' For example, 1 March to 31 March gives 30. A next row always exists here
                    ' because the last index is handled above.
                    cek = CDate(GridControl2.Rows(a + 1).Cells("Column13").Value).Subtract(CDate(GridControl2.Rows(a).Cells("Column17").Value)).Days
                    n = Format(Val(GridControl2.Rows(a).Cells("Column19").Value) * kurs / 100 / 365 * cek, "0")
                    ' n is rounded with "0" but ppn with sDFormat, so ppn can keep decimals that n
                    ' does not.
                    ppn = Format(n * ttl / 100, sDFormat)
                    jmlhr += n
                    ttlpj += ppn
                    ' Amounts on middle rows use sDFormatxx, while the opening rows use sDFormat.
                    PrintLine(file, Space(3) & AppSettings.PadText(CStr(GridControl2.Rows(a).Cells("Column8").Value), 10, False) & "/" & AppSettings.PadText(Microsoft.VisualBasic.Left(CStr(GridControl2.Rows(a).Cells("Column10").Value), 10), 10, False) & "/" & AppSettings.PadText(Microsoft.VisualBasic.Left(CStr(GridControl2.Rows(a).Cells("coldes").Value), 40), 40, False) & ": " & AppSettings.PadText(Format(Val(GridControl2.Rows(a).Cells("Column18").Value), sDFormatxx), 13, True) & "/" & AppSettings.PadText(Format(Val(GridControl2.Rows(a).Cells("Column22").Value), sDFormatxx), 13, True) & "/" & AppSettings.PadText(CStr(GridControl2.Rows(a).Cells("Column19").Value), 16, True) & "/" & AppSettings.PadText(CStr(cek), 3, True) & "/" & AppSettings.PadText(CStr(n), 9, True) & "/" & AppSettings.PadText(CStr(ttl), 5, True) & "/" & AppSettings.PadText(CStr(ppn), 10, True))
                    baris += 1
                    If baris > 65 Then
                        WriteFooterSection(file, h)
                        h = h + 1
                        baris = 7
                    End If
                    PrintLine(file, Space(3) & Space(10) & "/" & Space(10) & ": " & AppSettings.PadText(Microsoft.VisualBasic.Left(CStr(GridControl2.Rows(a).Cells("Column7").Value), 70), 70, False))
                    baris += 1
                    If baris > 65 Then
                        WriteFooterSection(file, h)
                        h = h + 1
                        baris = 7
                    End If
                End If
            End If
        Next
        ' A form feed ends each account so that the next section starts on a fresh page.
        PrintLine(file, Chr(12))
    End Sub

    Sub SaveAndOpenReport()
        ' Ticked rows are counted first, so when nothing is selected no output file is created or
        ' overwritten.
        Dim jmlh As Integer = 0
        For a As Integer = 0 To ResultGrid2.Rows.Count - 1
            If ResultGrid2.Rows(a).Cells("Column1").Value = True Then
                jmlh += 1
            End If
        Next
        If jmlh = 0 Then
            ' The user gets a message, focus moves to FilterCombo, and the method returns early.
            MsgBox("Pilihann Data Yang Akan Print", MsgBoxStyle.Information)
            FilterCombo.Focus()
            Exit Sub
        End If
        ' FreeFile supplies an unused file number. Output mode truncates CetakDP.txt, so every run
        ' replaces the previous report.
        Dim file = FreeFile()
        Dim sFile As String = Application.StartupPath & "\CetakDP.txt"
        FileOpen(file, sFile, OpenMode.Output)
        ' The Finally block closes the file even if a row throws. That exception still propagates,
        ' so the print prompt is skipped.
        Try
        For a As Integer = 0 To ResultGrid2.Rows.Count - 1
            If ResultGrid2.Rows(a).Cells("Column1").Value = True Then
                ' Only rows with Column3 ticked and Column4 equal to "1" use PrintAccountSection
                ' with Column8 as kurs. All other ticked rows go to WriteReportBody, which gets no
                ' rate.
                If ResultGrid2.Rows(a).Cells("Column3").Value = True And ResultGrid2.Rows(a).Cells("Column4").Value = "1" Then
                    FillBalanceRows(CInt(ResultGrid2.Rows(a).Cells("Column2").Value))
                    ' An account is skipped without output when GridControl2 is empty after
                    ' FillBalanceRows.
                    If GridControl2.Rows.Count > 0 Then
                        PrintAccountSection(file, CInt(ResultGrid2.Rows(a).Cells("Column2").Value), CStr(ResultGrid2.Rows(a).Cells("Column5").Value), CDbl(ResultGrid2.Rows(a).Cells("Column8").Value))
                    End If
                Else
                    FillBalanceRows(CInt(ResultGrid2.Rows(a).Cells("Column2").Value))
                    If GridControl2.Rows.Count > 0 Then
                        WriteReportBody(file, CInt(ResultGrid2.Rows(a).Cells("Column2").Value), CStr(ResultGrid2.Rows(a).Cells("Column5").Value))
                    End If
                End If
            End If
        Next
        Finally
            FileClose(file)
        End Try
        ' Val turns Cancel or non-numeric input into 0, which matches neither case, so nothing is
        ' launched and the file stays on disk.
        Select Case CInt(Val(InputBox("Metode Print DOS", "Informasi", "1")))
            ' Notepad's /p switch prints the file directly. Choice 2 passes the file path to
            ' DOSPRN instead.
            Case 1 : Shell("NOTEPAD /p " & sFile, AppWinStyle.MaximizedFocus)
            Case 2 : Shell("DOSPRN ""DOS/P"" """" " & sFile & """", AppWinStyle.NormalFocus)
        End Select
    End Sub
End Class

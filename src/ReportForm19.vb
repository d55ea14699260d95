' Builds a cash-book report over account groups and their accounts, shown in three drill-down
' grids and exportable to a fixed-width text file. StepTextBox holds the current step, 1 to 3, and
' its TextChanged handler decides which grid is visible; the forward button, show button and
' double-click handlers load the grid for that step. Each figure pairs an opening amount, summed
' from tb_kas in the database named by klp with no date filter, with a period amount, summed from
' tb_kas between kkp and the DatePicker date, and splits their net into lebih and kurang.
' ExportReport calls WriteAccountSection once per group. These calls share fields with
' WritePageHeader: the open file number, the line counter, the page counter and the grand totals.
' The Load handler must set klp and kkp before any query runs.
Partial Class ReportForm19
    ''' <summary>
    ''' Each refresh method clears and reuses its own DataSet: dtb for MainGrid, dtb1 for
    ''' DetailGrid, dtb2 for SummaryGrid, dtb3 for each export section and dtb4 for the accounts of
    ''' one DetailGrid row.
    ''' </summary>
    Dim dtb As DataSet = New DataSet()
    Dim dtb1 As DataSet = New DataSet()
    Dim dtb2 As DataSet = New DataSet()
    Dim dtb3 As DataSet = New DataSet()
    Dim dtb4 As DataSet = New DataSet()
    Dim dtb5 As DataSet = New DataSet()
    Dim dtb6 As DataSet = New DataSet()
    ''' <summary>
    ''' Shared SQL text buffer, overwritten before every query. It holds no state between calls.
    ''' </summary>
    Dim insert As String
    ''' <summary>
    ''' Data access helper that every query and the stored-procedure call go through.
    ''' </summary>
    Dim sc As DataAccess3 = New DataAccess3
    ''' <summary>
    ''' Database name placed before ".dbo.tb_kas" in the opening-balance queries; set on Load from
    ''' the company row chosen by the current role.
    ''' </summary>
    Dim klp As String = ""
    Dim kkp As String = ""
    ''' <summary>
    ''' File number returned by FreeFile in ExportReport, used by every PrintLine until FileClose.
    ''' </summary>
    Dim fr As Integer
    ''' <summary>
    ''' Lines written on the current printed page. Each writer bumps it after a line and starts a
    ''' new page once it passes 65.
    ''' </summary>
    Dim line As Integer
    ''' <summary>
    ''' Count of headers already written. It is passed to WritePageHeader as the page argument, so 0
    ''' selects the first-page layout and the printed page number is spx + 1.
    ''' </summary>
    Dim spx As Integer
    ''' <summary>
    ''' Per-account amounts for the export row being written; overwritten for each account in
    ''' WriteAccountSection.
    ''' </summary>
    Dim masuk_awal As Double
    Dim keluar_awal As Double
    Dim masuk As Double
    Dim keluar As Double
    Dim lebih As Double
    Dim kurang As Double
    ''' <summary>
    ''' Section totals, reset at the start of each WriteAccountSection call and printed under that
    ''' section.
    ''' </summary>
    Dim masuk_awal_total As Double
    Dim keluar_awal_total As Double
    Dim masuk_total As Double
    Dim keluar_total As Double
    Dim lebih_total As Double
    Dim kurang_total As Double
    ''' <summary>
    ''' Report-wide totals, reset only in ExportReport and added to by every section, so they span
    ''' all groups.
    ''' </summary>
    Dim masuk_awal_grand As Double
    Dim keluar_awal_grand As Double
    Dim masuk_grand As Double
    Dim keluar_grand As Double
    Dim lebih_grand As Double
    Dim kurang_grand As Double
    ''' <summary>
    ''' Text forms of the amounts for printing: a zero amount becomes an empty string so the column
    ''' prints blank.
    ''' </summary>
    Dim s_masuk_awal As String
    Dim s_keluar_awal As String
    Dim s_lebih As String
    Dim s_kurang As String
    Dim s_masuk_awal_total As String
    Dim s_keluar_awal_total As String
    Dim s_lebih_total As String
    Dim s_kurang_total As String
    Dim s_masuk_awal_grand As String
    Dim s_keluar_awal_grand As String
    Dim s_lebih_grand As String
    Dim s_kurang_grand As String
    ''' <summary>
    ''' Flags guarding the footer lines of one section, reset at the start of WriteAccountSection so
    ''' each section gets its own footer.
    ''' </summary>
    Dim status_garis1 As Boolean = False
    Dim status_total As Boolean = False
    Dim status_garis2 As Boolean = False
    Dim status_kosong As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' RestoreButton has no Handles clause, so its click handler is attached here after the
        ' controls exist.
        AddHandler RestoreButton.Click, AddressOf RestoreButton_Click
    End Sub

    ''' <summary>
    ''' Fills MainGrid with one row per account group plus a totals row. It runs four scalar queries
    ''' per group, so the time grows with the number of groups.
    ''' </summary>
    Public Sub RefreshMainGrid()
        MainGrid.Rows.Clear()
        dtb.Clear()
        insert = "SELECT id, nama, kode, kelompok FROM ms_kelompok_akun ORDER BY kode"
        sc.FillDataSet(insert, dtb)
        ' Column33 keeps the group id, which the queries below use as id_kelompok.
        For i As Integer = 0 To dtb.Tables(0).Rows.Count - 1
            MainGrid.Rows.Add()
            MainGrid.Rows(i).Cells("Column33").Value = dtb.Tables(0).Rows(i).Item("id")
            MainGrid.Rows(i).Cells("Column34").Value = dtb.Tables(0).Rows(i).Item("nama")
            MainGrid.Rows(i).Cells("Column35").Value = dtb.Tables(0).Rows(i).Item("kode")
            MainGrid.Rows(i).Cells("Column36").Value = dtb.Tables(0).Rows(i).Item("kelompok")
        Next

        Dim total_awal_masuk As Double = 0
        Dim total_awal_keluar As Double = 0
        Dim total_masuk As Double = 0
        Dim total_keluar As Double = 0
        Dim total_lebih As Double = 0
        Dim total_kurang As Double = 0
        ' Second pass over the rows just added; the totals row is appended only after this loop,
        ' so it is never queried.
        For j As Integer = 0 To MainGrid.Rows.Count - 1
            ' Opening amounts come from tb_kas in the database named by klp, for the whole of that
            ' table with no date bounds.
            insert = "SELECT SUM(masuk) FROM " & klp & ".dbo.tb_kas WHERE id_perusahaan = '" & AppSettings.CompanyId & "' AND id_kelompok = '" & MainGrid.Rows(j).Cells("Column33").Value & "'"
            ' Format with "0" rounds to a whole number and stores text in the cell; Val turns the
            ' text back into a number for the sums below.
            MainGrid.Rows(j).Cells("Column37").Value = Format(Val(sc.ExecuteScalar(insert)), "0")
            insert = "SELECT SUM(keluar) FROM " & klp & ".dbo.tb_kas WHERE id_perusahaan = '" & AppSettings.CompanyId & "' AND id_kelompok = '" & MainGrid.Rows(j).Cells("Column33").Value & "'"
            MainGrid.Rows(j).Cells("Column38").Value = Format(Val(sc.ExecuteScalar(insert)), "0")
            ' Running totals pass through Format and CDbl, so they stay whole numbers after each
            ' addition.
            total_awal_masuk = CDbl(Format(total_awal_masuk + Val(MainGrid.Rows(j).Cells("Column37").Value), "0"))
            total_awal_keluar = CDbl(Format(total_awal_keluar + Val(MainGrid.Rows(j).Cells("Column38").Value), "0"))
            ' Period amounts come from tb_kas in the connected database, from kkp through the
            ' DatePicker date inclusive.
            insert = "SELECT SUM(masuk) FROM tb_kas WHERE id_perusahaan = '" & AppSettings.CompanyId & "' AND id_kelompok = '" & MainGrid.Rows(j).Cells("Column33").Value & "' AND tanggal >= '" & kkp & "' AND tanggal <= '" & Format(DatePicker.Value, AppSettings.DateFormat) & "'"
            MainGrid.Rows(j).Cells("Column39").Value = Format(Val(sc.ExecuteScalar(insert)), "0")
            insert = "SELECT SUM(keluar) FROM tb_kas WHERE id_perusahaan = '" & AppSettings.CompanyId & "' AND id_kelompok = '" & MainGrid.Rows(j).Cells("Column33").Value & "' AND tanggal >= '" & kkp & "' AND tanggal <= '" & Format(DatePicker.Value, AppSettings.DateFormat) & "'"
            MainGrid.Rows(j).Cells("Column40").Value = Format(Val(sc.ExecuteScalar(insert)), "0")
            total_masuk = CDbl(Format(total_masuk + Val(MainGrid.Rows(j).Cells("Column39").Value), "0"))
            total_keluar = CDbl(Format(total_keluar + Val(MainGrid.Rows(j).Cells("Column40").Value), "0"))

            ' Exactly one of the three tests below holds. It compares opening plus period masuk
            ' against opening plus period keluar and writes the surplus to Column42 or the
            ' shortfall to Column43, with 0 in the other column. Example: Column37 500 and
            ' Column39 200 give 700; Column38 100 and Column40 300 give 400; Column42 = 300 and
            ' Column43 = 0.
            If Val(MainGrid.Rows(j).Cells("Column37").Value) + Val(MainGrid.Rows(j).Cells("Column39").Value) > Val(MainGrid.Rows(j).Cells("Column38").Value) + Val(MainGrid.Rows(j).Cells("Column40").Value) Then
                MainGrid.Rows(j).Cells("Column42").Value = Format(Val(MainGrid.Rows(j).Cells("Column37").Value) + Val(MainGrid.Rows(j).Cells("Column39").Value) - (Val(MainGrid.Rows(j).Cells("Column38").Value) + Val(MainGrid.Rows(j).Cells("Column40").Value)), "0")
                MainGrid.Rows(j).Cells("Column43").Value = "0"
            End If

            If Val(MainGrid.Rows(j).Cells("Column38").Value) + Val(MainGrid.Rows(j).Cells("Column40").Value) > Val(MainGrid.Rows(j).Cells("Column37").Value) + Val(MainGrid.Rows(j).Cells("Column39").Value) Then
                MainGrid.Rows(j).Cells("Column42").Value = "0"
                MainGrid.Rows(j).Cells("Column43").Value = Format(Val(MainGrid.Rows(j).Cells("Column38").Value) + Val(MainGrid.Rows(j).Cells("Column40").Value) - (Val(MainGrid.Rows(j).Cells("Column37").Value) + Val(MainGrid.Rows(j).Cells("Column39").Value)), "0")
            End If

            If Val(MainGrid.Rows(j).Cells("Column37").Value) + Val(MainGrid.Rows(j).Cells("Column39").Value) = Val(MainGrid.Rows(j).Cells("Column38").Value) + Val(MainGrid.Rows(j).Cells("Column40").Value) Then
                MainGrid.Rows(j).Cells("Column42").Value = "0"
                MainGrid.Rows(j).Cells("Column43").Value = "0"
            End If

            ' Totals add each row's lebih and kurang, not a net of the group totals, so both
            ' totals can be non-zero.
            total_lebih = CDbl(Format(total_lebih + Val(MainGrid.Rows(j).Cells("Column42").Value), "0"))
            total_kurang = CDbl(Format(total_kurang + Val(MainGrid.Rows(j).Cells("Column43").Value), "0"))
        Next

        ' The totals row is added last and holds only the six amount columns; its id cell stays
        ' empty.
        MainGrid.Rows.Add()
        MainGrid.Rows(MainGrid.Rows.Count - 1).Cells("Column39").Value = Format(total_masuk, "0")
        MainGrid.Rows(MainGrid.Rows.Count - 1).Cells("Column40").Value = Format(total_keluar, "0")
        MainGrid.Rows(MainGrid.Rows.Count - 1).Cells("Column42").Value = Format(total_lebih, "0")
        MainGrid.Rows(MainGrid.Rows.Count - 1).Cells("Column43").Value = Format(total_kurang, "0")
        MainGrid.Rows(MainGrid.Rows.Count - 1).Cells("Column37").Value = Format(total_awal_masuk, "0")
        MainGrid.Rows(MainGrid.Rows.Count - 1).Cells("Column38").Value = Format(total_awal_keluar, "0")
    End Sub

    ''' <summary>
    ''' Fills DetailGrid with every row of ms_kelompok_akun, ordered by kode, using the same opening
    ''' and period queries as MainGrid. lebih and kurang are worked out per account by
    ''' PostRowBalances instead of from the group sums.
    ''' </summary>
    Public Sub RefreshDetailGrid()
        DetailGrid.Rows.Clear()
        dtb1.Clear()
        insert = "SELECT kode AS [Nama Kendaraan], tanggal, id, nama FROM ms_kelompok_akun ORDER BY kode"
        sc.FillDataSet(insert, dtb1)
        For i As Integer = 0 To dtb1.Tables(0).Rows.Count - 1
            DetailGrid.Rows.Add()
            DetailGrid.Rows(i).Cells("Column9").Value = dtb1.Tables(0).Rows(i).Item("Nama Kendaraan")
            ' The tanggal and nama columns of ms_kelompok_akun are read here; Column10 takes the
            ' group id used by every query below.
            DetailGrid.Rows(i).Cells("Column11").Value = dtb1.Tables(0).Rows(i).Item("tanggal")
            DetailGrid.Rows(i).Cells("Column10").Value = dtb1.Tables(0).Rows(i).Item("id")
            DetailGrid.Rows(i).Cells("Column12").Value = dtb1.Tables(0).Rows(i).Item("nama")
        Next

        Dim total_awal_masuk As Double = 0
        Dim total_awal_keluar As Double = 0
        Dim total_masuk As Double = 0
        Dim total_keluar As Double = 0
        Dim total_lebih As Double = 0
        Dim total_kurang As Double = 0
        For j As Integer = 0 To DetailGrid.Rows.Count - 1
            insert = "SELECT SUM(masuk) FROM " & klp & ".dbo.tb_kas WHERE id_perusahaan = '" & AppSettings.CompanyId & "' AND id_kelompok = '" & DetailGrid.Rows(j).Cells("Column10").Value & "'"
            DetailGrid.Rows(j).Cells("Column13").Value = Format(Val(sc.ExecuteScalar(insert)), "0")
            insert = "SELECT SUM(keluar) FROM " & klp & ".dbo.tb_kas WHERE id_perusahaan = '" & AppSettings.CompanyId & "' AND id_kelompok = '" & DetailGrid.Rows(j).Cells("Column10").Value & "'"
            DetailGrid.Rows(j).Cells("Column14").Value = Format(Val(sc.ExecuteScalar(insert)), "0")
            total_awal_masuk = CDbl(Format(total_awal_masuk + Val(DetailGrid.Rows(j).Cells("Column13").Value), "0"))
            total_awal_keluar = CDbl(Format(total_awal_keluar + Val(DetailGrid.Rows(j).Cells("Column14").Value), "0"))
            insert = "SELECT SUM(masuk) FROM tb_kas WHERE id_perusahaan = '" & AppSettings.CompanyId & "' AND id_kelompok = '" & DetailGrid.Rows(j).Cells("Column10").Value & "' AND tanggal >= '" & kkp & "' AND tanggal <= '" & Format(DatePicker.Value, AppSettings.DateFormat) & "'"
            DetailGrid.Rows(j).Cells("Column15").Value = Format(Val(sc.ExecuteScalar(insert)), "0")
            insert = "SELECT SUM(keluar) FROM tb_kas WHERE id_perusahaan = '" & AppSettings.CompanyId & "' AND id_kelompok = '" & DetailGrid.Rows(j).Cells("Column10").Value & "' AND tanggal >= '" & kkp & "' AND tanggal <= '" & Format(DatePicker.Value, AppSettings.DateFormat) & "'"
            DetailGrid.Rows(j).Cells("Column16").Value = Format(Val(sc.ExecuteScalar(insert)), "0")
            total_masuk = CDbl(Format(total_masuk + Val(DetailGrid.Rows(j).Cells("Column15").Value), "0"))
            total_keluar = CDbl(Format(total_keluar + Val(DetailGrid.Rows(j).Cells("Column16").Value), "0"))
            ' Must run after the row's id is set and before the two totals below, because it
            ' writes Column18 and Column19, which those lines read.
            PostRowBalances(j)
            total_lebih = CDbl(Format(total_lebih + Val(DetailGrid.Rows(j).Cells("Column18").Value), "0"))
            total_kurang = CDbl(Format(total_kurang + Val(DetailGrid.Rows(j).Cells("Column19").Value), "0"))
            ' Repaints after each row so figures appear while the loop, which can be slow, is
            ' still running.
            DetailGrid.Refresh()
        Next

        DetailGrid.Rows.Add()
        DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells("Column15").Value = Format(total_masuk, "0")
        DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells("Column16").Value = Format(total_keluar, "0")
        DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells("Column13").Value = Format(total_awal_masuk, "0")
        DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells("Column14").Value = Format(total_awal_keluar, "0")
        DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells("Column18").Value = Format(total_lebih, "0")
        DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells("Column19").Value = Format(total_kurang, "0")
        ' The balance is total lebih minus total kurang, written as unformatted text. Example:
        ' 1200 and 450 give "Saldo : 750".
        DetailGrid.Rows(DetailGrid.Rows.Count - 1).Cells("Column12").Value = "Saldo : " & CStr(total_lebih - total_kurang)
    End Sub

    ''' <summary>
    ''' Works out the lebih and kurang of one DetailGrid row by calling sp_saldo_akun for each
    ''' account in the row's group and summing each account's own surplus or shortfall. Example: one
    ''' account nets +100 and another nets −40; Column18 = 100 and Column19 = 40, where the
    ''' group-sum rule in MainGrid would give 60 and 0.
    ''' </summary>
    Public Sub PostRowBalances(ByVal rowIndex As Integer)
        dtb4.Clear()
        ' Reads the group id from the given DetailGrid row, so that row must already hold
        ' Column10.
        insert = "SELECT id AS Column1 FROM ms_akun WHERE id_perusahaan = '" & AppSettings.CompanyId & "' AND id_kelompok = '" & DetailGrid.Rows(rowIndex).Cells("Column10").Value & "'"
        sc.FillDataSet(insert, dtb4)
        ' The progress bar counts accounts, one step per stored-procedure call.
        LoadProgressBar.Maximum = dtb4.Tables(0).Rows.Count
        LoadProgressBar.Value = 0
        Dim saldo_awal_masuk As Double = 0
        Dim saldo_awal_keluar As Double = 0
        Dim saldo_masuk As Double = 0
        Dim saldo_keluar As Double = 0
        Dim saldo_lebih As Double = 0
        Dim saldo_kurang As Double = 0
        For i As Integer = 0 To dtb4.Tables(0).Rows.Count - 1
            Dim hasil As DataSet = New DataSet()
            ' The end date is the DatePicker date in AppSettings.DateFormat, matching the upper
            ' bound of the grid queries.
            Dim tanggal As String = Format(DatePicker.Value, AppSettings.DateFormat).ToString()
            ' The command is created again for each account before its parameters are added.
            sc.CreateCommand("sp_saldo_akun", CommandKind.StoredProcedure)
            sc.AddParameter("@id_perusahaan", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
            sc.AddParameter("@id_akun", SqlDataType.int, dtb4.Tables(0).Rows(i).Item("Column1"), ParamDirection.Input, True)
            sc.AddParameter("@tanggal_awal", SqlDataType.varchar, kkp, ParamDirection.Input, True)
            sc.AddParameter("@tanggal", SqlDataType.varchar, tanggal, ParamDirection.Input, True)
            ' The role id comes from the SessionInfo form's role selector, so that form must be
            ' open.
            sc.AddParameter("@id_role", SqlDataType.int, My.Forms.SessionInfo.CurrentRole.SelectedValue, ParamDirection.Input, True)
            sc.ExecuteDataSet("saldo", hasil)
            ' Only the first row of the result is read. An empty result counts as zero movement
            ' for that account.
            If hasil.Tables(0).Rows.Count > 0 Then
                saldo_awal_masuk = CDbl(hasil.Tables(0).Rows(0).Item("awal_masuk"))
                saldo_awal_keluar = CDbl(hasil.Tables(0).Rows(0).Item("awal_keluar"))
                saldo_masuk = CDbl(hasil.Tables(0).Rows(0).Item("masuk"))
                saldo_keluar = CDbl(hasil.Tables(0).Rows(0).Item("keluar"))
            Else
                saldo_awal_masuk = 0
                saldo_awal_keluar = 0
                saldo_masuk = 0
                saldo_keluar = 0
            End If

            ' An account that exactly balances adds to neither sum. Each addition is rounded to a
            ' whole number.
            If saldo_awal_masuk + saldo_masuk > saldo_awal_keluar + saldo_keluar Then
                saldo_lebih = CDbl(Format(saldo_lebih + (saldo_awal_masuk + saldo_masuk - (saldo_awal_keluar + saldo_keluar)), "0"))
            End If

            If saldo_awal_keluar + saldo_keluar > saldo_awal_masuk + saldo_masuk Then
                saldo_kurang = CDbl(Format(saldo_kurang + (saldo_awal_keluar + saldo_keluar - (saldo_awal_masuk + saldo_masuk)), "0"))
            End If

            LoadProgressBar.Value += 1
            ' On the last account the bar goes back to 0, leaving it empty once the row is
            ' finished.
            If dtb4.Tables(0).Rows.Count - 1 = i Then
                LoadProgressBar.Value = 0
            End If
        Next
        ' Both cells are always written, as "0" when no account added to them or when the group
        ' has no accounts.
        DetailGrid.Rows(rowIndex).Cells("Column18").Value = Format(saldo_lebih, "0")
        DetailGrid.Rows(rowIndex).Cells("Column19").Value = Format(saldo_kurang, "0")
    End Sub

    ''' <summary>
    ''' Fills SummaryGrid with the accounts of the group in DetailGrid's current row, ordered by
    ''' no_urut, plus a totals row. It fails if DetailGrid has no current row.
    ''' </summary>
    Public Sub RefreshSummaryGrid()
        SummaryGrid.Rows.Clear()
        dtb2.Clear()
        ' Accounts are filtered by company and by the group id in the current DetailGrid row's
        ' Column10.
        insert = "SELECT id, kode, tanggal AS Tanggal, jam, no_urut, nama FROM ms_akun WHERE id_perusahaan = '" & AppSettings.CompanyId & "' AND id_kelompok = '" & DetailGrid.CurrentRow.Cells("Column10").Value & "' ORDER BY no_urut"
        sc.FillDataSet(insert, dtb2)
        For i As Integer = 0 To dtb2.Tables(0).Rows.Count - 1
            SummaryGrid.Rows.Add()
            SummaryGrid.Rows(i).Cells("Column20").Value = dtb2.Tables(0).Rows(i).Item("id")
            SummaryGrid.Rows(i).Cells("Column21").Value = dtb2.Tables(0).Rows(i).Item("kode")
            SummaryGrid.Rows(i).Cells("Column22").Value = dtb2.Tables(0).Rows(i).Item("Tanggal")
            SummaryGrid.Rows(i).Cells("Column23").Value = dtb2.Tables(0).Rows(i).Item("jam")
            ' Column24 holds no_urut. The queries below and the listing handlers key each account
            ' on it rather than on id.
            SummaryGrid.Rows(i).Cells("Column24").Value = dtb2.Tables(0).Rows(i).Item("no_urut")
            SummaryGrid.Rows(i).Cells("Column25").Value = dtb2.Tables(0).Rows(i).Item("nama")
        Next

        Dim total_awal_masuk As Double = 0
        Dim total_awal_keluar As Double = 0
        Dim total_masuk As Double = 0
        Dim total_keluar As Double = 0
        Dim total_lebih As Double = 0
        Dim total_kurang As Double = 0
        For j As Integer = 0 To SummaryGrid.Rows.Count - 1
            ' Account-level queries filter tb_kas on no_urut instead of id_kelompok; otherwise
            ' they match the group queries, opening from the klp database and period from kkp to
            ' the DatePicker date.
            insert = "SELECT SUM(masuk) FROM " & klp & ".dbo.tb_kas WHERE id_perusahaan = '" & AppSettings.CompanyId & "' AND no_urut = '" & SummaryGrid.Rows(j).Cells("Column24").Value & "'"
            SummaryGrid.Rows(j).Cells("Column26").Value = Format(Val(sc.ExecuteScalar(insert)), "0")
            insert = "SELECT SUM(keluar) FROM " & klp & ".dbo.tb_kas WHERE id_perusahaan = '" & AppSettings.CompanyId & "' AND no_urut = '" & SummaryGrid.Rows(j).Cells("Column24").Value & "'"
            SummaryGrid.Rows(j).Cells("Column27").Value = Format(Val(sc.ExecuteScalar(insert)), "0")
            total_awal_masuk = CDbl(Format(total_awal_masuk + Val(SummaryGrid.Rows(j).Cells("Column26").Value), "0"))
            total_awal_keluar = CDbl(Format(total_awal_keluar + Val(SummaryGrid.Rows(j).Cells("Column27").Value), "0"))
            insert = "SELECT SUM(masuk) FROM tb_kas WHERE id_perusahaan = '" & AppSettings.CompanyId & "' AND no_urut = '" & SummaryGrid.Rows(j).Cells("Column24").Value & "' AND tanggal >= '" & kkp & "' AND tanggal <= '" & Format(DatePicker.Value, AppSettings.DateFormat) & "'"
            SummaryGrid.Rows(j).Cells("Column28").Value = Format(Val(sc.ExecuteScalar(insert)), "0")
            insert = "SELECT SUM(keluar) FROM tb_kas WHERE id_perusahaan = '" & AppSettings.CompanyId & "' AND no_urut = '" & SummaryGrid.Rows(j).Cells("Column24").Value & "' AND tanggal >= '" & kkp & "' AND tanggal <= '" & Format(DatePicker.Value, AppSettings.DateFormat) & "'"
            SummaryGrid.Rows(j).Cells("Column29").Value = Format(Val(sc.ExecuteScalar(insert)), "0")
            total_masuk = CDbl(Format(total_masuk + Val(SummaryGrid.Rows(j).Cells("Column28").Value), "0"))
            total_keluar = CDbl(Format(total_keluar + Val(SummaryGrid.Rows(j).Cells("Column29").Value), "0"))

            ' Same three-way split as MainGrid: Column31 gets the surplus and Column32 the
            ' shortfall, one of them always "0".
            If Val(SummaryGrid.Rows(j).Cells("Column26").Value) + Val(SummaryGrid.Rows(j).Cells("Column28").Value) > Val(SummaryGrid.Rows(j).Cells("Column27").Value) + Val(SummaryGrid.Rows(j).Cells("Column29").Value) Then
                SummaryGrid.Rows(j).Cells("Column31").Value = Format(Val(SummaryGrid.Rows(j).Cells("Column26").Value) + Val(SummaryGrid.Rows(j).Cells("Column28").Value) - (Val(SummaryGrid.Rows(j).Cells("Column27").Value) + Val(SummaryGrid.Rows(j).Cells("Column29").Value)), "0")
                SummaryGrid.Rows(j).Cells("Column32").Value = "0"
            End If

            If Val(SummaryGrid.Rows(j).Cells("Column27").Value) + Val(SummaryGrid.Rows(j).Cells("Column29").Value) > Val(SummaryGrid.Rows(j).Cells("Column26").Value) + Val(SummaryGrid.Rows(j).Cells("Column28").Value) Then
                SummaryGrid.Rows(j).Cells("Column31").Value = "0"
                SummaryGrid.Rows(j).Cells("Column32").Value = Format(Val(SummaryGrid.Rows(j).Cells("Column27").Value) + Val(SummaryGrid.Rows(j).Cells("Column29").Value) - (Val(SummaryGrid.Rows(j).Cells("Column26").Value) + Val(SummaryGrid.Rows(j).Cells("Column28").Value)), "0")
            End If

            If Val(SummaryGrid.Rows(j).Cells("Column26").Value) + Val(SummaryGrid.Rows(j).Cells("Column28").Value) = Val(SummaryGrid.Rows(j).Cells("Column27").Value) + Val(SummaryGrid.Rows(j).Cells("Column29").Value) Then
                SummaryGrid.Rows(j).Cells("Column31").Value = "0"
                SummaryGrid.Rows(j).Cells("Column32").Value = "0"
            End If

            total_lebih = CDbl(Format(total_lebih + Val(SummaryGrid.Rows(j).Cells("Column31").Value), "0"))
            total_kurang = CDbl(Format(total_kurang + Val(SummaryGrid.Rows(j).Cells("Column32").Value), "0"))
            SummaryGrid.Refresh()
        Next

        ' The totals row is appended after the loop, so it is not queried or counted in the sums.
        SummaryGrid.Rows.Add()
        SummaryGrid.Rows(SummaryGrid.Rows.Count - 1).Cells("Column31").Value = Format(total_lebih, "0")
        SummaryGrid.Rows(SummaryGrid.Rows.Count - 1).Cells("Column32").Value = Format(total_kurang, "0")
        SummaryGrid.Rows(SummaryGrid.Rows.Count - 1).Cells("Column28").Value = Format(total_masuk, "0")
        SummaryGrid.Rows(SummaryGrid.Rows.Count - 1).Cells("Column29").Value = Format(total_keluar, "0")
        SummaryGrid.Rows(SummaryGrid.Rows.Count - 1).Cells("Column26").Value = Format(total_awal_masuk, "0")
        SummaryGrid.Rows(SummaryGrid.Rows.Count - 1).Cells("Column27").Value = Format(total_awal_keluar, "0")
    End Sub

    ''' <summary>
    ''' Writes a page header to the open file. page is taken by value, so the increments here only
    ''' set the printed page number; the caller advances spx itself.
    ''' </summary>
    Public Sub WritePageHeader(ByVal fileNo As Integer, ByVal page As Integer)
        ' page 0 is the first header of the file: no closing rule or form feed is written before
        ' it. Example: ExportReport starts spx at 0, so the first page prints "Halaman : 1".
        If page = 0 Then
            page = page + 1
            ' Chr(18) before the title lines and Chr(15) after them are written as printer control
            ' characters.
            PrintLine(fileNo, Chr(18))
            PrintLine(fileNo, Space(2) & Strings.Left(AppSettings.CompanyName, 80))
            PrintLine(fileNo, Space(2) & AppSettings.CompanyAddress)
            PrintLine(fileNo, Space(2) & "BUKU KAS")
            PrintLine(fileNo, Chr(15))
            ' The header line holds the chosen date, the print date in dd-MM-yyyy and the page
            ' number padded to the right.
            PrintLine(fileNo, AppSettings.PadText("Tanggal : " & DatePicker.Text, 50, False) & Space(10) & "Dicetak : " & Format(Today, "dd-MM-yyyy") & AppSettings.PadText("Halaman : " & CStr(page), 47, True))
            PrintLine(fileNo, StrDup(156, "-"))
            PrintLine(fileNo, AppSettings.PadText("Akun", 48, False) & " " & Space(10) & "Saldo Awal" & Space(27) & "Periode Ini" & Space(24) & "Saldo Akhir")
            PrintLine(fileNo, Space(58) & "Masuk" & Space(15) & "Keluar" & Space(17) & "Masuk" & Space(16) & "Keluar" & Space(15) & "Lebih" & Space(17) & "Kurang")
            PrintLine(fileNo, StrDup(156, "="))
            ' Leaves early so the form-feed layout below is only used from the second page on.
            Exit Sub
        End If

        ' Closes the previous page with a rule, then Chr(12), a form feed, starts the new page
        ' before the same header lines.
        PrintLine(fileNo, Space(2) & StrDup(158, "-"))
        PrintLine(fileNo, Chr(12))
        page = page + 1
        PrintLine(fileNo, Chr(18))
        PrintLine(fileNo, Space(2) & Strings.Left(AppSettings.CompanyName, 80))
        PrintLine(fileNo, Space(2) & AppSettings.CompanyAddress)
        PrintLine(fileNo, Space(2) & "BUKU KAS")
        PrintLine(fileNo, Chr(15))
        PrintLine(fileNo, AppSettings.PadText("Tanggal : " & DatePicker.Text, 50, False) & Space(10) & "Dicetak : " & Format(Today, "dd-MM-yyyy") & AppSettings.PadText("Halaman : " & CStr(page), 47, True))
        PrintLine(fileNo, StrDup(156, "-"))
        PrintLine(fileNo, AppSettings.PadText("Akun", 48, False) & " " & Space(10) & "Saldo Awal" & Space(27) & "Periode Ini" & Space(24) & "Saldo Akhir")
        PrintLine(fileNo, Space(58) & "Masuk" & Space(15) & "Keluar" & Space(17) & "Masuk" & Space(16) & "Keluar" & Space(15) & "Lebih" & Space(17) & "Kurang")
        PrintLine(fileNo, StrDup(156, "="))
    End Sub

    ''' <summary>
    ''' Writes one group's accounts to the export file, followed by a section footer of rule,
    ''' totals, rule and blank line. It adds each account to both the section and the grand totals.
    ''' It relies on fr, line and spx set by ExportReport. A group with no accounts writes nothing
    ''' at all, not even its title or footer.
    ''' </summary>
    Public Sub WriteAccountSection(ByVal groupId As Integer, ByVal judul As String, ByVal subjudul As String)
        status_garis1 = False
        status_total = False
        status_garis2 = False
        status_kosong = False

        ' Clearing the per-account amounts too means values from the previous section cannot leak
        ' into this one.
        masuk_awal_total = 0
        keluar_awal_total = 0
        masuk_total = 0
        keluar_total = 0
        lebih_total = 0
        kurang_total = 0
        masuk_awal = 0
        keluar_awal = 0
        masuk = 0
        keluar = 0
        lebih = 0
        kurang = 0
        dtb3.Clear()
        insert = "SELECT no_urut, nama FROM ms_akun WHERE id_perusahaan = '" & CStr(AppSettings.CompanyId) & "' AND id_kelompok = '" & CStr(groupId) & "' ORDER BY no_urut"
        sc.FillDataSet(insert, dtb3)

        For i As Integer = 0 To dtb3.Tables(0).Rows.Count - 1
            ' Checked before each account so a page never overflows; resetting line to 13 accounts
            ' for the header just written.
            If line > 65 Then
                WritePageHeader(fr, spx)
                spx = spx + 1
                line = 13
            End If
            ' The title prints once, above the first account, only when both parts are non-empty.
            ' Clearing the by-value parameters stops it printing again for later accounts.
            If judul <> "" And subjudul <> "" Then
                PrintLine(fr, Space(7) & judul & " " & subjudul)
                line = line + 1
                If line > 65 Then
                    WritePageHeader(fr, spx)
                    spx = spx + 1
                    line = 13
                End If
                ' Underlines the title with dashes as long as "judul subjudul".
                PrintLine(fr, Space(7) & StrDup((judul & " " & subjudul).Length, "-"))
                line = line + 1
                If line > 65 Then
                    WritePageHeader(fr, spx)
                    spx = spx + 1
                    line = 13
                End If
                judul = ""
                subjudul = ""
            End If
            ' Same opening and period queries as SummaryGrid, keyed by the account's no_urut.
            insert = "SELECT SUM(masuk) FROM " & klp & ".dbo.tb_kas WHERE id_perusahaan = '" & AppSettings.CompanyId & "' AND no_urut = '" & dtb3.Tables(0).Rows(i).Item("no_urut") & "'"
            masuk_awal = CDbl(Format(Val(sc.ExecuteScalar(insert)), "0"))
            insert = "SELECT SUM(keluar) FROM " & klp & ".dbo.tb_kas WHERE id_perusahaan = '" & AppSettings.CompanyId & "' AND no_urut = '" & dtb3.Tables(0).Rows(i).Item("no_urut") & "'"
            keluar_awal = CDbl(Format(Val(sc.ExecuteScalar(insert)), "0"))
            insert = "SELECT SUM(masuk) FROM tb_kas WHERE id_perusahaan = '" & AppSettings.CompanyId & "' AND no_urut = '" & dtb3.Tables(0).Rows(i).Item("no_urut") & "' AND tanggal >= '" & kkp & "' AND tanggal <= '" & Format(DatePicker.Value, AppSettings.DateFormat) & "'"
            masuk = CDbl(Format(Val(sc.ExecuteScalar(insert)), "0"))
            insert = "SELECT SUM(keluar) FROM tb_kas WHERE id_perusahaan = '" & AppSettings.CompanyId & "' AND no_urut = '" & dtb3.Tables(0).Rows(i).Item("no_urut") & "' AND tanggal >= '" & kkp & "' AND tanggal <= '" & Format(DatePicker.Value, AppSettings.DateFormat) & "'"
            keluar = CDbl(Format(Val(sc.ExecuteScalar(insert)), "0"))

            ' One of these three tests holds, setting lebih or kurang to the net difference and
            ' the other to 0. Example: opening masuk 0 and keluar 250 with period masuk 100 and
            ' keluar 0 give kurang = 150 and lebih = 0.
            If masuk_awal + masuk > keluar_awal + keluar Then
                lebih = (masuk_awal + masuk) - (keluar_awal + keluar)
                kurang = 0
            End If

            If keluar_awal + keluar > masuk_awal + masuk Then
                kurang = (keluar_awal + keluar) - (masuk_awal + masuk)
                lebih = 0
            End If

            If masuk_awal + masuk = keluar_awal + keluar Then
                lebih = 0
                kurang = 0
            End If

            masuk_awal_total = masuk_awal_total + masuk_awal
            keluar_awal_total = keluar_awal_total + keluar_awal
            masuk_total = masuk_total + masuk
            keluar_total = keluar_total + keluar
            lebih_total = lebih_total + lebih
            kurang_total = kurang_total + kurang

            ' Grand totals keep growing across every section until ExportReport resets them.
            masuk_awal_grand = masuk_awal_grand + masuk_awal
            keluar_awal_grand = keluar_awal_grand + keluar_awal
            masuk_grand = masuk_grand + masuk
            keluar_grand = keluar_grand + keluar
            lebih_grand = lebih_grand + lebih
            kurang_grand = kurang_grand + kurang

            ' A zero amount prints blank. The period masuk and keluar columns below are always
            ' printed, even when zero.
            If masuk_awal = 0 Then
                s_masuk_awal = ""
            ElseIf masuk_awal > 0 Then
                s_masuk_awal = Format(masuk_awal, "0")
            End If

            If keluar_awal = 0 Then
                s_keluar_awal = ""
            ElseIf keluar_awal > 0 Then
                s_keluar_awal = Format(keluar_awal, "0")
            End If

            If lebih = 0 Then
                s_lebih = ""
            ElseIf lebih > 0 Then
                s_lebih = Format(lebih, "0")
            End If

            If kurang = 0 Then
                s_kurang = ""
            ElseIf kurang > 0 Then
                s_kurang = Format(kurang, "0")
            End If

            ' An account with no opening amounts and no period movement is skipped, and the line
            ' counter is not advanced.
            If s_masuk_awal = "" And s_keluar_awal = "" And masuk = 0 And keluar = 0 Then

            Else
                ' Fixed-width row: no_urut right-aligned in 7, name cut and padded to 41, then six
                ' right-aligned amount columns of 17, 19, 16, 18, 19 and 19 characters.
                PrintLine(fr, AppSettings.PadText(CStr(dtb3.Tables(0).Rows(i).Item("no_urut") & " "), 7, True) _
                         & AppSettings.PadText(Strings.Left(CStr(dtb3.Tables(0).Rows(i).Item("nama")), 41), 41, False) _
                         & AppSettings.PadText(s_masuk_awal, 17, True) _
                         & AppSettings.PadText(s_keluar_awal, 19, True) _
                         & AppSettings.PadText(Format(masuk, "0"), 16, True) _
                         & AppSettings.PadText(Format(keluar, "0"), 18, True) _
                         & AppSettings.PadText(s_lebih, 19, True) _
                         & AppSettings.PadText(s_kurang, 19, True))
                line = line + 1
                If line > 65 Then
                    WritePageHeader(fr, spx)
                    spx = spx + 1
                    line = 13
                End If
            End If

            ' The footer is written only after the last account. A section whose accounts are all
            ' skipped still gets its footer.
            If i = dtb3.Tables(0).Rows.Count - 1 Then
                If status_garis1 = False Then
                    ' The rule starts at column 48, under the amount columns only.
                    PrintLine(fr, Space(48) & StrDup(108, "-"))
                    line = line + 1
                    If line > 65 Then
                        WritePageHeader(fr, spx)
                        spx = spx + 1
                        line = 13
                    End If
                    status_garis1 = True
                End If

                If status_total = False Then
                    If masuk_awal_total = 0 Then
                        s_masuk_awal_total = ""
                    ElseIf masuk_awal_total > 0 Then
                        s_masuk_awal_total = Format(masuk_awal_total, "0")
                    End If

                    If keluar_awal_total = 0 Then
                        s_keluar_awal_total = ""
                    ElseIf keluar_awal_total > 0 Then
                        s_keluar_awal_total = Format(keluar_awal_total, "0")
                    End If

                    If lebih_total = 0 Then
                        s_lebih_total = ""
                    ElseIf lebih_total > 0 Then
                        s_lebih_total = Format(lebih_total, "0")
                    End If

                    If kurang_total = 0 Then
                        s_kurang_total = ""
                    ElseIf kurang_total > 0 Then
                        s_kurang_total = Format(kurang_total, "0")
                    End If

                    ' The totals line leaves the 48 label columns blank, so its amounts line up
                    ' with the account rows above.
                    PrintLine(fr, AppSettings.PadText("", 48, False) _
                               & AppSettings.PadText(s_masuk_awal_total, 17, True) _
                               & AppSettings.PadText(s_keluar_awal_total, 19, True) _
                               & AppSettings.PadText(Format(masuk_total, "0"), 16, True) _
                               & AppSettings.PadText(Format(keluar_total, "0"), 18, True) _
                               & AppSettings.PadText(s_lebih_total, 19, True) _
                               & AppSettings.PadText(s_kurang_total, 19, True))
                    line = line + 1
                    If line > 65 Then
                        WritePageHeader(fr, spx)
                        spx = spx + 1
                        line = 13
                    End If
                    status_total = True
                End If

                If status_garis2 = False Then
                    PrintLine(fr, Space(48) & StrDup(108, "-"))
                    line = line + 1
                    If line > 65 Then
                        WritePageHeader(fr, spx)
                        spx = spx + 1
                        line = 13
                    End If
                    status_garis2 = True
                End If

                If status_kosong = False Then
                    PrintLine(fr, "")
                    line = line + 1
                    If line > 65 Then
                        WritePageHeader(fr, spx)
                        spx = spx + 1
                        line = 13
                    End If
                    status_kosong = True
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Writes the whole cash book to "Buku Kas.txt" beside the executable, replacing any earlier
    ''' file. It then asks whether to view it or print it through Notepad.
    ''' </summary>
    Public Sub ExportReport()
        masuk_awal_grand = 0
        keluar_awal_grand = 0
        masuk_grand = 0
        keluar_grand = 0
        lebih_grand = 0
        kurang_grand = 0
        ' Starting line above 65 makes the first account of the first non-empty section write the
        ' first-page header.
        line = 66
        spx = 0
        ' FreeFile supplies an unused file number, which every PrintLine in this run writes to
        ' through the fr field.
        fr = FreeFile()
        Dim t As String = Application.StartupPath & "\Buku Kas.txt"
        FileOpen(fr, t, OpenMode.Output)

        ' The sections print in this fixed order, each with its group id and a two-part title.
        WriteAccountSection(8, "MASUK", "SALDO SEKARANG")
        WriteAccountSection(18, "AWAL", "SISA SALDO")
        WriteAccountSection(13, "PENDAPATAN", "ASET TETAP")
        WriteAccountSection(12, "MASUK", "GAJI KARYAWAN")
        WriteAccountSection(9, "MASUK", "HARI-HARI")
        WriteAccountSection(10, "PENDAPATAN", "PEMBELIAN BARANG")
        WriteAccountSection(32, "AWAL", "PIUTANG KARYAWAN")
        WriteAccountSection(33, "PIUTANG DAGANG", "PERSEDIAAN BARANG")
        WriteAccountSection(34, "PENDAPATAN", "AKTIVA TETAP")
        WriteAccountSection(40, "MASUK", "PEMBAYARAN LISTRIK")
        WriteAccountSection(2, "AWAL", "SUSUT")
        WriteAccountSection(3, "BEBAN", "POTONGAN MAKAN")
        WriteAccountSection(35, "BEBAN-BEBAN", "PIUTANG USAHA")
        WriteAccountSection(4, "BEBAN", "DIGITAL CARD/TTS")
        WriteAccountSection(5, "BIAYA DI MUKA", "EXTERNAL TIRE CORE")
        WriteAccountSection(7, "AWAL", "INSENTIF SUPIR")
        WriteAccountSection(43, "AWAL", "UPAH SUPIR")
        WriteAccountSection(44, "AWAL", "MONITORING FEE")
        WriteAccountSection(42, "BEBAN-BEBAN", "PIUTANG LAIN")
        WriteAccountSection(17, "BEBAN", "TOL")
        WriteAccountSection(15, "BEBAN", "PARKIR")
        WriteAccountSection(16, "BEBAN", "UPAH BUS")
        WriteAccountSection(20, "INSENTIF", "INSENTIVE LAIN")
        WriteAccountSection(14, "INSENTIF", "SELISIH INVOICE BELUM DIBAYAR")
        WriteAccountSection(6, "BEBAN", "INVOICE SUPPLIER")
        WriteAccountSection(30, "BEBAN", "INVOICE REKANAN")
        WriteAccountSection(29, "DEPOSIT TRUCK", "HUTANG LAIN-LAIN")
        WriteAccountSection(31, "HUTANG DAGANG", "PIUTANG DEPOSIT TRUCK")
        WriteAccountSection(11, "BEBAN", "BEBAN")

        ' Grand totals follow the same blank-when-zero rule as the section totals.
        If masuk_awal_grand = 0 Then
            s_masuk_awal_grand = ""
        ElseIf masuk_awal_grand > 0 Then
            s_masuk_awal_grand = Format(masuk_awal_grand, "0")
        End If

        If keluar_awal_grand = 0 Then
            s_keluar_awal_grand = ""
        ElseIf keluar_awal_grand > 0 Then
            s_keluar_awal_grand = Format(keluar_awal_grand, "0")
        End If

        If lebih_grand = 0 Then
            s_lebih_grand = ""
        ElseIf lebih_grand > 0 Then
            s_lebih_grand = Format(lebih_grand, "0")
        End If

        If kurang_grand = 0 Then
            s_kurang_grand = ""
        ElseIf kurang_grand > 0 Then
            s_kurang_grand = Format(kurang_grand, "0")
        End If

        ' The grand-total block is framed by 170-dash rules, wider than the 156-character header
        ' rules.
        PrintLine(fr, StrDup(170, "-"))
        line = line + 1
        If line > 65 Then
            WritePageHeader(fr, spx)
            spx = spx + 1
            line = 13
        End If

        PrintLine(fr, AppSettings.PadText("", 48, False) _
                   & AppSettings.PadText(s_masuk_awal_grand, 17, True) _
                   & AppSettings.PadText(s_keluar_awal_grand, 19, True) _
                   & AppSettings.PadText(Format(masuk_grand, "0"), 16, True) _
                   & AppSettings.PadText(Format(keluar_grand, "0"), 18, True) _
                   & AppSettings.PadText(s_lebih_grand, 19, True) _
                   & AppSettings.PadText(s_kurang_grand, 19, True))

        line = line + 1
        If line > 65 Then
            WritePageHeader(fr, spx)
            spx = spx + 1
            line = 13
        End If
        PrintLine(fr, StrDup(170, "-"))

        ' The file is closed before Notepad opens it, so all lines have been written to disk.
        FileClose(fr)
        ' Input other than 1 or 2, including Cancel, which returns an empty string and so 0,
        ' leaves the file unopened.
        Select Case CInt(Val(InputBox("Pilih 1 untuk menampilkan atau 2 untuk mencetak langsung", "Buku Kas", "1")))
            Case 1
                Shell("C:\Windows\system32\notepad.exe " & t, AppWinStyle.MaximizedFocus)
            Case 2
                ' Notepad's /p switch prints the file to the default printer without showing it.
                Shell("C:\Windows\system32\notepad.exe /p """ & t & """", AppWinStyle.NormalFocus)
        End Select
    End Sub

    ''' <summary>
    ''' Sets the state every query needs: the report date, klp taken from the nama_db of the company
    ''' row at the role selector's index, and kkp taken from the start date.
    ''' </summary>
    Private Sub ReportForm19_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DatePicker.Value = AppSettings.CurrentDate
        klp = CStr(AppSettings.CompanyData.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex).Item("nama_db"))
        kkp = Format(AppSettings.StartDate, AppSettings.DateFormat)
    End Sub

    Private Sub DatePicker_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DatePicker.KeyPress
        ' Enter in the date picker is turned into Tab so focus moves to the next control.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send(vbTab)
        End If
    End Sub

    ''' <summary>
    ''' Drills from the group grid to the detail grid. Setting StepTextBox first switches the
    ''' visible grid through its TextChanged handler, then the grid is loaded.
    ''' </summary>
    Private Sub MainGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles MainGrid.CellDoubleClick
        If MainGrid.SelectedRows.Count <> 0 Then
            StepTextBox.Text = "2"
            RefreshDetailGrid()
        End If
    End Sub

    Private Sub DetailGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DetailGrid.CellDoubleClick
        ' Only acts when a whole row is selected; the summary then loads for DetailGrid's current
        ' row.
        If DetailGrid.SelectedRows.Count <> 0 Then
            StepTextBox.Text = "3"
            RefreshSummaryGrid()
        End If
    End Sub

    ''' <summary>
    ''' Opens the listing form for the current account. It passes no_urut from Column24 and the name
    ''' from Column25 through AppSettings, and marks the source as "BUKU KAS".
    ''' </summary>
    Private Sub SummaryGrid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles SummaryGrid.CellDoubleClick
        AppSettings.ListingFlag = True
        AppSettings.ListingId = CInt(SummaryGrid.CurrentRow.Cells("Column24").Value)
        AppSettings.ListingText = CStr(SummaryGrid.CurrentRow.Cells("Column25").Value)
        AppSettings.ListingSource = "BUKU KAS"
        My.Forms.ListingForm.MdiParent = My.Forms.SessionInfo
        My.Forms.ListingForm.Show()
    End Sub

    Private Sub SummaryGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles SummaryGrid.KeyDown
        ' The L key opens the same listing as a double-click. ListingSource is not set here, so it
        ' keeps whatever value it last had.
        If e.KeyCode = Keys.L Then
            AppSettings.ListingFlag = True
            AppSettings.ListingId = CInt(SummaryGrid.CurrentRow.Cells("Column24").Value)
            AppSettings.ListingText = CStr(SummaryGrid.CurrentRow.Cells("Column25").Value)
            My.Forms.ListingForm.MdiParent = My.Forms.SessionInfo
            My.Forms.ListingForm.Show()
        End If
    End Sub

    Private Sub StepTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StepTextBox.TextChanged
        ' Shows only the grid for the current step and focuses it. Text other than "1", "2" or "3"
        ' leaves the grids as they are.
        Select Case StepTextBox.Text

            Case "1"
                MainGrid.Visible = True
                DetailGrid.Visible = False
                SummaryGrid.Visible = False
                MainGrid.Focus()

                Exit Sub

            Case "2"
                MainGrid.Visible = False
                DetailGrid.Visible = True
                SummaryGrid.Visible = False
                DetailGrid.Focus()

                Exit Sub

            Case "3"
                MainGrid.Visible = False
                DetailGrid.Visible = False
                SummaryGrid.Visible = True
                SummaryGrid.Focus()

                Exit Sub

        End Select
    End Sub

    Private Sub ForwardButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ForwardButton.Click
        ' Steps forward only below 3. The step is changed first, so the grid is shown before it is
        ' reloaded. Example: "2" becomes "3" and RefreshSummaryGrid runs for DetailGrid's current
        ' row. Step 1 is reached only when the text was not a number above 0.
        If Val(StepTextBox.Text) < 3 Then
            StepTextBox.Text = CStr(Val(StepTextBox.Text) + 1)
            Select Case Val(StepTextBox.Text)
                Case 1
                    RefreshMainGrid()
                    Exit Sub
                Case 2
                    RefreshDetailGrid()
                    Exit Sub
                Case 3
                    RefreshSummaryGrid()
                    Exit Sub
            End Select
        Else
            MsgBox("Eksekusi tidak bisa dilanjutkan, karna tampilan sudah pada menu teratas", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Always jumps to step 2 and reloads the detail grid, whatever step was shown.
    ''' </summary>
    Private Sub ShowButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowButton.Click
        StepTextBox.Text = "2"
        RefreshDetailGrid()
    End Sub

    Private Sub BackButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackButton.Click
        ' Steps back only from above 2, so Back returns from the summary to the detail grid but
        ' never to step 1. The grid shown is not reloaded.
        If Val(StepTextBox.Text) > 2 Then
            StepTextBox.Text = CStr(Val(StepTextBox.Text) - 1)
            Exit Sub
        End If
        MsgBox("Eksekusi tidak bisa dilanjutkan, karna tampilan sudah pada menu terbawah", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Restore steps back one level, as the back button does.
    ''' </summary>
    Private Sub RestoreButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Shares the back button's rules, including its message when no step back is allowed.
        BackButton_Click(sender, e)
    End Sub

    Private Sub ExportButton_Click(sender As Object, e As EventArgs) Handles ExportButton.Click
        ' Export works from the database directly and does not use the grids' contents.
        ExportReport()
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub
End Class

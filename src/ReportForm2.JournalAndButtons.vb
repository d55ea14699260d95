' Loads journal rows into ItemGrid, writes a new date to a journal header, prints or shows a
' voucher through Crystal Reports, and handles the form's add, edit, save, delete, reset and close
' buttons. The field _mode steers most queries: 0 reads the _tmp tables or rows with f_tmp=1, and
' any other value reads the main tables or rows with f_tmp=0. SaveButton_Click also uses _mode to
' choose between RunExport and SubmitChanges. Record ids come from labels: QuantityLabel feeds
' LoadTrans, and AmountLabel feeds UpdateDate and the delete in ValidateAndGenerate. Queries are
' built into the shared _query field and run through _dataAccess, which fills the form's DataSets
' before rows are copied cell by cell into the grid.
Partial Public Class ReportForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks a query from TypeComboBox ("All" or "Expense") and ReportComboBox ("All", "BL", "BB",
    ''' plus "BD" for Expense), fills one DataSet and rebuilds ItemGrid from its first table. Any
    ''' other combination leaves the grid untouched, because each grid clear sits inside a matched
    ''' case. Cells are set by column name, so the grid must have every column named in a branch and
    ''' the result must carry every field that branch reads, or the assignment throws.
    ''' </summary>
    Public Sub LoadTrans()
        Dim i As Integer
        Dim n As Integer
        ' Only the "Expense" branch checks for an empty report selection; here an unselected
        ' ReportComboBox simply matches no case.
        If TypeComboBox.Text = "All" Then
            Select Case ReportComboBox.Text
                Case "All"
                    ' Clearing first is what lets the loop below address each new row by the loop
                    ' index i: row k of the result lands in grid row k.
                    ItemGrid.Rows.Clear()

                    i = 0
                    ' Cleared before Fill so that rows from an earlier load do not pile up in
                    ' Tables(0) next to the new result.
                    _salesData.Clear()
                    If _mode = 0 Then
                        ' Val turns the label text into a number before it goes into the query, so
                        ' "12abc" becomes 12 and an empty label becomes 0.
                        _query = "SELECT * FROM relation_tmp WHERE id=" & Val(QuantityLabel.Text) & " AND kode_cabang='xyz' ORDER BY acc_id ASC"
                    Else
                        _query = "SELECT * FROM relation WHERE id=" & Val(QuantityLabel.Text) & " AND kode_cabang='xyz' ORDER BY acc_id ASC"
                    End If
                    _dataAccess.Fill(_query, _salesData)
                    ' With zero result rows the bounds run 0 To -1, so the loop body never runs
                    ' and the grid stays empty.
                    For i = 0 To (_salesData.Tables(0).Rows.Count - 1)
                        ItemGrid.Rows.Add()
                        ItemGrid.Rows(i).Cells("acc_id").Value = _salesData.Tables(0).Rows(i).Item("acc_id")
                        ItemGrid.Rows(i).Cells("nama_akun").Value = _salesData.Tables(0).Rows(i).Item("nama_akun")
                        ItemGrid.Rows(i).Cells("keterangan").Value = _salesData.Tables(0).Rows(i).Item("keterangan")
                        ItemGrid.Rows(i).Cells("debet").Value = _salesData.Tables(0).Rows(i).Item("debet")
                        ItemGrid.Rows(i).Cells("kredit").Value = _salesData.Tables(0).Rows(i).Item("kredit")
                        ItemGrid.Rows(i).Cells("kode_dept").Value = _salesData.Tables(0).Rows(i).Item("kode_dept")
                        ItemGrid.Rows(i).Cells("f_jenis").Value = _salesData.Tables(0).Rows(i).Item("f_jenis")
                        ItemGrid.Rows(i).Cells("project").Value = _salesData.Tables(0).Rows(i).Item("project")
                    Next

                ' BL shows two result sets in one grid: relation rows with f_jenis=0 come first,
                ' then relation_cost rows are appended after them.
                Case "BL"
                    ItemGrid.Rows.Clear()

                    i = 0
                    _salesData.Clear()
                    If _mode = 0 Then
                        _query = "SELECT * FROM relation_tmp WHERE id=" & Val(QuantityLabel.Text) & " AND kode_cabang='xyz' AND f_jenis=0 ORDER BY acc_id ASC"
                    Else
                        _query = "SELECT * FROM relation WHERE id=" & Val(QuantityLabel.Text) & " AND kode_cabang='xyz' AND f_jenis=0 ORDER BY acc_id ASC"
                    End If
                    _dataAccess.Fill(_query, _salesData)
                    For i = 0 To (_salesData.Tables(0).Rows.Count - 1)
                        ItemGrid.Rows.Add()
                        ItemGrid.Rows(i).Cells("acc_id").Value = _salesData.Tables(0).Rows(i).Item("acc_id")
                        ItemGrid.Rows(i).Cells("nama_akun").Value = _salesData.Tables(0).Rows(i).Item("nama_akun")
                        ItemGrid.Rows(i).Cells("tgl_trx").Value = _salesData.Tables(0).Rows(i).Item("tgl_trx")
                        ItemGrid.Rows(i).Cells("keterangan").Value = _salesData.Tables(0).Rows(i).Item("keterangan")
                        ItemGrid.Rows(i).Cells("debet").Value = _salesData.Tables(0).Rows(i).Item("debet")
                        ItemGrid.Rows(i).Cells("no_bukti").Value = _salesData.Tables(0).Rows(i).Item("no_bukti")
                        ItemGrid.Rows(i).Cells("cost").Value = _salesData.Tables(0).Rows(i).Item("cost")
                        ItemGrid.Rows(i).Cells("kode_dept").Value = _salesData.Tables(0).Rows(i).Item("kode_dept")
                        ItemGrid.Rows(i).Cells("f_jenis").Value = _salesData.Tables(0).Rows(i).Item("f_jenis")
                        ItemGrid.Rows(i).Cells("jenis").Value = _salesData.Tables(0).Rows(i).Item("jenis")
                        ItemGrid.Rows(i).Cells("project").Value = _salesData.Tables(0).Rows(i).Item("project")
                    Next

                    ' The second set goes into its own DataSet, _cacheData, so the first result
                    ' held in _salesData is left as it was.
                    _cacheData.Clear()
                    If _mode = 0 Then
                        ' relation_cost is used in both modes, so the modes differ only in the
                        ' f_tmp flag (1 in mode 0, 0 otherwise).
                        _query = "SELECT * FROM relation_cost WHERE id=" & Val(QuantityLabel.Text) & " AND kode_cabang='xyz' AND f_tmp=1 ORDER BY acc_id ASC"
                    Else
                        _query = "SELECT * FROM relation_cost WHERE id=" & Val(QuantityLabel.Text) & " AND kode_cabang='xyz' AND f_tmp=0 ORDER BY acc_id ASC"
                    End If

                    _dataAccess.Fill(_query, _cacheData)
                    For i = 0 To (_cacheData.Tables(0).Rows.Count - 1)
                        ' Rows.Add returns the new row's index, and it must be used here instead
                        ' of i: i restarts at 0 and would overwrite the rows from the first query.
                        ' With 3 relation rows already shown, the first cost row goes to index 3.
                        n = ItemGrid.Rows.Add()
                        ItemGrid.Rows(n).Cells("acc_id").Value = _cacheData.Tables(0).Rows(i).Item("acc_id")
                        ItemGrid.Rows(n).Cells("nama_akun").Value = _cacheData.Tables(0).Rows(i).Item("nama_akun")
                        ItemGrid.Rows(n).Cells("trx_id").Value = _cacheData.Tables(0).Rows(i).Item("trx_id")
                        ItemGrid.Rows(n).Cells("keterangan").Value = _cacheData.Tables(0).Rows(i).Item("keterangan")
                        ItemGrid.Rows(n).Cells("debet").Value = _cacheData.Tables(0).Rows(i).Item("debet")
                        ItemGrid.Rows(n).Cells("kode_cabang").Value = _cacheData.Tables(0).Rows(i).Item("kode_cabang")
                        ItemGrid.Rows(n).Cells("id").Value = _cacheData.Tables(0).Rows(i).Item("id")
                        ItemGrid.Rows(n).Cells("kode_dept").Value = _cacheData.Tables(0).Rows(i).Item("kode_dept")
                        ItemGrid.Rows(n).Cells("f_jenis").Value = _cacheData.Tables(0).Rows(i).Item("f_jenis")
                        ItemGrid.Rows(n).Cells("no_trx_beli").Value = _cacheData.Tables(0).Rows(i).Item("no_trx_beli")
                        ItemGrid.Rows(n).Cells("project").Value = _cacheData.Tables(0).Rows(i).Item("project")
                    Next

                Case "BB"
                    ItemGrid.Rows.Clear()

                    i = 0
                    _groupData.Clear()
                    If _mode = 0 Then
                        ' BB reads relation_dept in both modes and tells them apart by f_tmp, like
                        ' the second half of BL.
                        _query = "SELECT * FROM relation_dept WHERE id=" & Val(QuantityLabel.Text) & " AND kode_cabang='xyz' AND f_tmp=1 ORDER BY acc_id ASC"
                    Else
                        _query = "SELECT * FROM relation_dept WHERE id=" & Val(QuantityLabel.Text) & " AND kode_cabang='xyz' AND f_tmp=0 ORDER BY acc_id ASC"
                    End If
                    _dataAccess.Fill(_query, _groupData)
                    For i = 0 To (_groupData.Tables(0).Rows.Count - 1)
                        ItemGrid.Rows.Add()
                        ItemGrid.Rows(i).Cells("acc_id").Value = _groupData.Tables(0).Rows(i).Item("acc_id")
                        ItemGrid.Rows(i).Cells("nama_akun").Value = _groupData.Tables(0).Rows(i).Item("nama_akun")
                        ItemGrid.Rows(i).Cells("acc_group").Value = _groupData.Tables(0).Rows(i).Item("acc_group")
                        ItemGrid.Rows(i).Cells("acc_type").Value = _groupData.Tables(0).Rows(i).Item("acc_type")
                        ItemGrid.Rows(i).Cells("debet").Value = _groupData.Tables(0).Rows(i).Item("debet")
                        ItemGrid.Rows(i).Cells("kredit").Value = _groupData.Tables(0).Rows(i).Item("kredit")
                        ItemGrid.Rows(i).Cells("cost").Value = _groupData.Tables(0).Rows(i).Item("cost")
                        ItemGrid.Rows(i).Cells("kode_dept").Value = _groupData.Tables(0).Rows(i).Item("kode_dept")
                        ItemGrid.Rows(i).Cells("f_jenis").Value = _groupData.Tables(0).Rows(i).Item("f_jenis")
                        ItemGrid.Rows(i).Cells("jenis").Value = _groupData.Tables(0).Rows(i).Item("jenis")
                        ItemGrid.Rows(i).Cells("project").Value = _groupData.Tables(0).Rows(i).Item("project")
                    Next
            End Select
        End If
        ' This is not an ElseIf, but the two Text tests exclude each other, so at most one branch
        ' runs per call.
        If TypeComboBox.Text = "Expense" Then
            ' SelectedIndex -1 means nothing was picked from the list; the user is prompted, focus
            ' moves to the combo, and the grid keeps its old rows.
            If ReportComboBox.SelectedIndex = -1 Then
                MsgBox("Pilih Range Laporan", MsgBoxStyle.Information)
                ReportComboBox.Focus()
            Else
                Select Case ReportComboBox.Text
                    Case "All"
                        ItemGrid.Rows.Clear()

                        i = 0
                        _salesData.Clear()
                        If _mode = 0 Then
                            ' Expense/All reads the balance tables and fills saldo and saldo_awal,
                            ' which the relation branches do not fill.
                            _query = "SELECT * FROM balance_tmp WHERE id=" & Val(QuantityLabel.Text) & " AND kode_cabang='xyz' ORDER BY acc_id ASC"
                        Else
                            _query = "SELECT * FROM balance WHERE id=" & Val(QuantityLabel.Text) & " AND kode_cabang='xyz' ORDER BY acc_id ASC"
                        End If
                        _dataAccess.Fill(_query, _salesData)
                        For i = 0 To (_salesData.Tables(0).Rows.Count - 1)
                            ItemGrid.Rows.Add()
                            ItemGrid.Rows(i).Cells("acc_id").Value = _salesData.Tables(0).Rows(i).Item("acc_id")
                            ItemGrid.Rows(i).Cells("nama_akun").Value = _salesData.Tables(0).Rows(i).Item("nama_akun")
                            ItemGrid.Rows(i).Cells("saldo").Value = _salesData.Tables(0).Rows(i).Item("saldo")
                            ItemGrid.Rows(i).Cells("saldo_awal").Value = _salesData.Tables(0).Rows(i).Item("saldo_awal")
                            ItemGrid.Rows(i).Cells("debet").Value = _salesData.Tables(0).Rows(i).Item("debet")
                            ItemGrid.Rows(i).Cells("no_bukti").Value = _salesData.Tables(0).Rows(i).Item("no_bukti")
                            ItemGrid.Rows(i).Cells("kode_dept").Value = _salesData.Tables(0).Rows(i).Item("kode_dept")
                            ItemGrid.Rows(i).Cells("f_jenis").Value = _salesData.Tables(0).Rows(i).Item("f_jenis")
                            ItemGrid.Rows(i).Cells("project").Value = _salesData.Tables(0).Rows(i).Item("project")
                        Next

                    Case "BL"
                        ItemGrid.Rows.Clear()

                        i = 0
                        _groupData.Clear()
                        If _mode = 0 Then
                            ' The two modes read different tables here: relation_tmp in mode 0 and
                            ' relation_dept otherwise, both limited to rows with f_jenis>0.
                            _query = "SELECT * FROM relation_tmp WHERE id=" & Val(QuantityLabel.Text) & " AND kode_cabang='xyz' AND f_jenis>0 ORDER BY acc_id ASC"
                        Else
                            _query = "SELECT * FROM relation_dept WHERE id=" & Val(QuantityLabel.Text) & " AND kode_cabang='xyz' AND f_jenis>0 ORDER BY acc_id ASC"
                        End If
                        _dataAccess.Fill(_query, _groupData)
                        For i = 0 To (_groupData.Tables(0).Rows.Count - 1)
                            ItemGrid.Rows.Add()
                            ItemGrid.Rows(i).Cells("acc_id").Value = _groupData.Tables(0).Rows(i).Item("acc_id")
                            ItemGrid.Rows(i).Cells("nama_akun").Value = _groupData.Tables(0).Rows(i).Item("nama_akun")
                            ItemGrid.Rows(i).Cells("saldo").Value = _groupData.Tables(0).Rows(i).Item("saldo")
                            ItemGrid.Rows(i).Cells("keterangan").Value = _groupData.Tables(0).Rows(i).Item("keterangan")
                            ItemGrid.Rows(i).Cells("debet").Value = _groupData.Tables(0).Rows(i).Item("debet")
                            ItemGrid.Rows(i).Cells("kode_cabang").Value = _groupData.Tables(0).Rows(i).Item("kode_cabang")
                            ItemGrid.Rows(i).Cells("qty").Value = _groupData.Tables(0).Rows(i).Item("qty")
                            ItemGrid.Rows(i).Cells("kode_dept").Value = _groupData.Tables(0).Rows(i).Item("kode_dept")
                            ItemGrid.Rows(i).Cells("f_jenis").Value = _groupData.Tables(0).Rows(i).Item("f_jenis")
                            ItemGrid.Rows(i).Cells("satuan").Value = _groupData.Tables(0).Rows(i).Item("satuan")
                            ItemGrid.Rows(i).Cells("project").Value = _groupData.Tables(0).Rows(i).Item("project")
                        Next

                    Case "BB"
                        ItemGrid.Rows.Clear()

                        i = 0
                        _groupData.Clear()
                        If _mode = 0 Then
                            _query = "SELECT * FROM relation_dept WHERE id=" & Val(QuantityLabel.Text) & " AND kode_cabang='xyz' AND f_tmp=1 ORDER BY acc_id ASC"
                        Else
                            ' In mode 1 the table becomes relation_cost and the sort key becomes
                            ' tgl_masuk instead of acc_id, so row order differs between the modes.
                            _query = "SELECT * FROM relation_cost WHERE id=" & Val(QuantityLabel.Text) & " AND kode_cabang='xyz' AND f_tmp=0 ORDER BY tgl_masuk ASC"
                        End If
                        _dataAccess.Fill(_query, _groupData)
                        For i = 0 To (_groupData.Tables(0).Rows.Count - 1)
                            ItemGrid.Rows.Add()
                            ItemGrid.Rows(i).Cells("acc_id").Value = _groupData.Tables(0).Rows(i).Item("acc_id")
                            ItemGrid.Rows(i).Cells("nama_akun").Value = _groupData.Tables(0).Rows(i).Item("nama_akun")
                            ItemGrid.Rows(i).Cells("tgl_masuk").Value = _groupData.Tables(0).Rows(i).Item("tgl_masuk")
                            ItemGrid.Rows(i).Cells("keterangan").Value = _groupData.Tables(0).Rows(i).Item("keterangan")
                            ItemGrid.Rows(i).Cells("debet").Value = _groupData.Tables(0).Rows(i).Item("debet")
                            ItemGrid.Rows(i).Cells("harga").Value = _groupData.Tables(0).Rows(i).Item("harga")
                            ItemGrid.Rows(i).Cells("id").Value = _groupData.Tables(0).Rows(i).Item("id")
                            ItemGrid.Rows(i).Cells("kode_dept").Value = _groupData.Tables(0).Rows(i).Item("kode_dept")
                            ItemGrid.Rows(i).Cells("f_jenis").Value = _groupData.Tables(0).Rows(i).Item("f_jenis")
                            ItemGrid.Rows(i).Cells("jenis").Value = _groupData.Tables(0).Rows(i).Item("jenis")
                            ItemGrid.Rows(i).Cells("project").Value = _groupData.Tables(0).Rows(i).Item("project")
                        Next

                    Case "BD"
                        ItemGrid.Rows.Clear()

                        i = 0
                        _groupData.Clear()
                        If _mode = 0 Then
                            ' This mode-0 query filters only by id and has no kode_cabang filter
                            ' and no ORDER BY, so row order is whatever the database returns; mode
                            ' 1 sorts by kode_barang.
                            _query = "SELECT * FROM item_tmp WHERE id=" & Val(QuantityLabel.Text)
                        Else
                            _query = "SELECT * FROM item WHERE id=" & Val(QuantityLabel.Text) & " ORDER BY kode_barang ASC"
                        End If
                        _dataAccess.Fill(_query, _groupData)
                        For i = 0 To (_groupData.Tables(0).Rows.Count - 1)
                            ItemGrid.Rows.Add()
                            ItemGrid.Rows(i).Cells("kode_barang").Value = _groupData.Tables(0).Rows(i).Item("kode_barang")
                            ItemGrid.Rows(i).Cells("tgl_masuk").Value = _groupData.Tables(0).Rows(i).Item("tgl_masuk")
                            ItemGrid.Rows(i).Cells("keterangan").Value = _groupData.Tables(0).Rows(i).Item("keterangan")
                            ' debet gets the fixed value 25 on every row instead of a field from
                            ' the result.
                            ItemGrid.Rows(i).Cells("debet").Value = 25
                            ItemGrid.Rows(i).Cells("kode_cabang").Value = _groupData.Tables(0).Rows(i).Item("kode_cabang")
                            ItemGrid.Rows(i).Cells("kode_dept").Value = _groupData.Tables(0).Rows(i).Item("kode_dept")
                            ItemGrid.Rows(i).Cells("f_jenis").Value = _groupData.Tables(0).Rows(i).Item("f_jenis")
                            ItemGrid.Rows(i).Cells("project").Value = _groupData.Tables(0).Rows(i).Item("project")
                        Next
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes DatePicker's date into both tgl_trx and tgl_jatuh_tempo of the trxjournal row whose
    ''' id is in AmountLabel, together with the current description and category, then resets and
    ''' refreshes the view. The sender test means only a call that passes the date picker itself
    ''' does anything.
    ''' </summary>
    Public Sub UpdateDate(ByVal sender As Object)
        ' All three conditions must hold: mode 0, a positive id, and DatePicker as sender. With an
        ' id of 0 or below, or in any other mode, nothing is written and no message appears.
        If _mode = 0 And Val(AmountLabel.Text) > 0 AndAlso sender Is DatePicker Then
            ' Single quotes in the description and category are doubled so they stay inside the
            ' SQL string literals; the one date is formatted with AppSettings.DateFormat and used
            ' for both date columns.
            _query = "UPDATE trxjournal SET tgl_trx='" & Format(DatePicker.Value, AppSettings.DateFormat) & "', tgl_jatuh_tempo='" & Format(DatePicker.Value, AppSettings.DateFormat) & "', keterangan='" & Trim(CodeTextBox.Text).Replace("'", "''") & "', kode_dept='" & CategoryComboBox.Text.Replace("'", "''") & "' WHERE id=" & Val(AmountLabel.Text)
            _dataAccess.Execute(_query)
            ' The message, ResetView and RefreshResults run only after Execute returns; if it
            ' throws, none of them run.
            MsgBox("Date has been updated", MsgBoxStyle.Information)
            ResetView()
            RefreshResults()
        End If
    End Sub

    ''' <summary>
    ''' Copies the h_Trx rows of one id into the typed DataSet behind a Crystal report, then prints
    ''' the report or shows it in the ReportConfig viewer. tTrxId is the report file name under the
    ''' report folder. bTmp True takes a fixed action (bSub True prints one copy, False shows it),
    ''' while bTmp False asks the user. The report document is closed and disposed at the end on
    ''' every path.
    ''' </summary>
    Public Sub SaveTmp(ByVal lPeriode As Integer, ByVal bSub As Boolean, ByVal bTmp As Boolean, ByVal tTrxId As String, ByVal tKetHeader As String, ByVal bShown As Boolean)
        Dim dsJournal As DataSet
        Dim dsDataInputTmp As TypedDataSet
        Dim lan As Integer
        Dim xx As Integer
        Dim r As CrystalDecisions.CrystalReports.Engine.ReportDocument
        dsJournal = New DataSet
        dsDataInputTmp = New TypedDataSet

        ' When bShown is True no query is built, so Fill runs whatever _query last held; a caller
        ' passing True must set _query first.
        If bShown = False Then
            _query = "SELECT * FROM h_Trx WHERE id=" & lPeriode.ToString
        End If
        _dataAccess.Fill(_query, dsJournal)
        For xx = 0 To (dsJournal.Tables(0).Rows.Count - 1)
            dsDataInputTmp.Tables("datatmp").Rows.Add()
            ' Values are copied by column position, not name: column k of the h_Trx result goes to
            ' column k of datatmp, so datatmp needs at least as many columns in the same order.
            ' Rows(xx) is the row just added because datatmp starts empty in the new TypedDataSet.
            For lan = 0 To (dsJournal.Tables(0).Columns.Count - 1)
                dsDataInputTmp.Tables("datatmp").Rows(xx)(lan) = dsJournal.Tables(0).Rows(xx).Item(lan)
            Next
        Next
        r = New CrystalDecisions.CrystalReports.Engine.ReportDocument

        ' The path drops the last nine characters of the startup folder, then appends "report\"
        ' and tTrxId, so the report file is looked up under that trimmed folder.
        r.Load(Microsoft.VisualBasic.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "report\" & tTrxId)
        ' Binding comes after the copy loop so the report sees the filled rows.
        r.SetDataSource(dsDataInputTmp)
        If bTmp = True Then
            If bSub = True Then
                ' Prints one copy straight away, uncollated, with 0 as both page bounds and no
                ' prompt.
                r.PrintToPrinter(1, False, 0, 0)
            Else
                My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = r
                My.Forms.ReportConfig.CrystalReportViewer1.RefreshReport()
                ' ShowDialog blocks until the viewer closes, so the Close and Dispose below run
                ' only after the user is done with the report.
                My.Forms.ReportConfig.ShowDialog()
            End If
        Else
            ' Cancel or an empty answer gives Val 0, so no case matches and nothing is printed or
            ' shown. Math.Round rounds halves to even: "2.5" becomes 2 (screen), "2.6" becomes 3 (no
            ' action).
            Select Case Math.Round(Val(InputBox("1 = Printer (" & AppSettings.PrintCopies & " copies), 2 = Screen", "Print", "2", -1, -1)))
                Case 1
                    ' PrintCopies is read with Val and CInt: a setting of "3" prints three copies,
                    ' and a non-numeric setting becomes 0.
                    r.PrintToPrinter(CInt(Val(AppSettings.PrintCopies)), False, 0, 0)
                Case 2
                    My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = r
                    My.Forms.ReportConfig.CrystalReportViewer1.RefreshReport()
                    My.Forms.ReportConfig.ShowDialog()
            End Select

        End If
        ' Reached on every path, including the input-box case where no option matched and nothing
        ' was shown.
        r.Close()
        r.Dispose()
    End Sub

    Private Sub ReportForm2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' All setup on load is handed to InitializeForm.
        InitializeForm()
    End Sub

    ''' <summary>
    ''' Role index 0 skips the HasAccess test, but CanAdd is checked for every role. Other roles
    ''' must pass both gates, and role 0 only the second.
    ''' </summary>
    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("Journal") Then
            MsgBox("You do not have access to this menu", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanAdd("Journal") Then
            MsgBox("You are not allowed to add data", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterAddMode()
    End Sub

    ''' <summary>
    ''' Same two gates as AddButton_Click, with CanEdit as the second.
    ''' </summary>
    Private Sub EditButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("Journal") Then
            MsgBox("You do not have access to this menu", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanEdit("Journal") Then
            MsgBox("You are not allowed to edit data", MsgBoxStyle.Information)
            Exit Sub
        End If
        EnterEditMode()
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, showing a message and, for most,
    ''' focusing the control at fault. Because the zero test comes before IsNumeric, a value of
    ''' "abc" is reported as zero: Val("abc") returns 0.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Trim(CodeTextBox2.Text) = "" Then
            MsgBox("Code must be filled in", MsgBoxStyle.Information)
            CodeTextBox2.Focus()
            Exit Sub
        End If
        If TypeComboBox.SelectedIndex = -1 Or Trim(TypeComboBox.Text = "") Then
            MsgBox("Select a type", MsgBoxStyle.Information)
            TypeComboBox.Focus()
            Exit Sub
        End If
        If Trim(CodeTextBox3.Text) = "" Then
            MsgBox("Reference code must be filled in", MsgBoxStyle.Information)
            CodeTextBox3.Focus()
            Exit Sub
        End If
        If Trim(AddressTextBox.Text) = "" Then
            MsgBox("Value must be filled in", MsgBoxStyle.Information)
            AddressTextBox.Focus()
            Exit Sub
        End If
        If Val(AddressTextBox.Text) = 0 Then
            MsgBox("Value cannot be zero", MsgBoxStyle.Information)
            AddressTextBox.Focus()
            Exit Sub
        End If
        If Trim(CountryTextBox.Text) = "" Then
            MsgBox("Country must be filled in", MsgBoxStyle.Information)
            CountryTextBox.Focus()
            Exit Sub
        End If
        If Trim(DiscountTextBox.Text) = "" Then
            MsgBox("Discount must be filled in", MsgBoxStyle.Information)
            DiscountTextBox.Focus()
            Exit Sub
        End If
        ' Any one non-numeric box stops the save; unlike the other checks, this one sets no focus.
        If Not IsNumeric(AddressTextBox.Text) Or Not IsNumeric(CountryTextBox.Text) Or Not IsNumeric(DiscountTextBox.Text) Then
            MsgBox("Amounts must be numbers", MsgBoxStyle.Information)
            Exit Sub
        End If
        If CategoryComboBox.SelectedIndex = -1 Or Trim(CategoryComboBox.Text = "") Then
            MsgBox("Select a category", MsgBoxStyle.Information)
            CategoryComboBox.Focus()
            Exit Sub
        End If
        ' Equal numbers in CurrentLabel and QuantityLabel count as no change, so the save stops;
        ' for example, both showing 7 ends it here.
        If Val(CurrentLabel.Text) = Val(QuantityLabel.Text) Then
            MsgBox("Nothing has changed", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' _mode 1 goes to RunExport and any other value to SubmitChanges; ReloadRecords then runs
        ' in both cases.
        If _mode = 1 Then
            RunExport()
        Else
            SubmitChanges()
        End If
        ReloadRecords()
    End Sub

    ''' <summary>
    ''' Both gates use the JournalDelete right, which is separate from the Journal right checked by
    ''' add and edit.
    ''' </summary>
    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("JournalDelete") Then
            MsgBox("You do not have access to this menu", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not AppSettings.CanDelete("JournalDelete") Then
            MsgBox("You are not allowed to delete data", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Only an explicit Yes deletes; CancelEdit then runs after the delete.
        If MsgBox("Delete this data?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ValidateAndGenerate()
            CancelEdit()
        End If
    End Sub

    Private Sub ResetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ResetView()
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TryClose()
    End Sub

    ''' <summary>
    ''' Removes the journal header of the current record (id in AmountLabel): the delete button
    ''' calls it alone, and a save of an edited record before the record is written again.
    ''' </summary>
    Public Sub ValidateAndGenerate()
        ' The id is passed as a typed parameter instead of being joined into the command text.
        _dataAccess.SetCommand("DELETE FROM trxjournal WHERE id = @id", CType(CommandType.Text, CommandKind))
        ' CInt(Val(...)) turns the label into an int, so an empty label gives 0 and the DELETE
        ' targets id 0.
        _dataAccess.AddParameter("@id", SqlDataType.int, CInt(Val(AmountLabel.Text)), ParamDirection.Input, True)
        _dataAccess.ExecuteCommand()
    End Sub

    Public Sub SaveEntries()
        ' Runs the full save path, validation included, with the form as sender.
        SaveButton_Click(Me, EventArgs.Empty)
    End Sub

    Public Sub SaveWithShortcut(ByVal sender As Object)
        ' SaveButton_Click never reads its sender, so this behaves exactly like SaveEntries.
        SaveButton_Click(sender, EventArgs.Empty)
    End Sub

    ''' <summary>Prints the voucher of a record: SaveTmp under the name the buttons call.</summary>
    Public Sub ModifyRows(ByVal lPeriode As Integer, ByVal bSub As Boolean, ByVal bTmp As Boolean, ByVal tTrxId As String, ByVal tKetHeader As String, ByVal bShown As Boolean)
        SaveTmp(lPeriode, bSub, bTmp, tTrxId, tKetHeader, bShown)
    End Sub
End Class

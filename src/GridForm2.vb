''' <summary>
''' Lists rows of TRANS_DETPEMBERANGKATAN for whichever record is open on a calling form, and lets
''' the user delete a row or write summed amounts back. AppSettings.currentMode picks that calling
''' form in every handler, and each handler reads its keys straight from the caller's controls, so
''' the caller must be open and filled before this form loads. Load sets a header and calls
''' RefreshGrid, which builds a mode-specific query into the shared field cm and binds the result to
''' the grid. The Delete key, F10 and the sum menu item write through clsInsert, then close this
''' form and have the caller redraw its views.
''' </summary>
Public Class GridForm2
    ''' <summary>
    ''' One data-access object serves every handler; the konv paths build a command with SetCommand
    ''' and AddParameter and then run it, so no other command may be started on this object between
    ''' those calls.
    ''' </summary>
    Dim clsInsert As New DataAccess3
    ''' <summary>
    ''' Holds the SQL last built; every handler overwrites it before use, and RefreshGrid reads it
    ''' again when filling the grid.
    ''' </summary>
    Dim cm As String
    ''' <summary>
    ''' Kept for the life of the form so the grid stays bound to Tables(0) across refreshes.
    ''' </summary>
    Dim dsCari As New DataSet

    Public Sub RefreshGrid()
        ' Clear removes rows but keeps the tables, so a repeat refresh refills the same table the
        ' grid is already bound to instead of piling new rows onto old ones.
        dsCari.Clear()
        Select Case AppSettings.currentMode
            Case Is = WRDkonv
                ' Val turns the text into a number, so "00125" filters on 125 and an empty box
                ' filters on 0; the verification value goes in as the @verif parameter instead.
                cm = "select a.no_verifikasi as 'No. Verif'," & _
                "a.no_doc_angkut as 'No. Dok.'," & _
                "a.tgl_doc_angkut as 'Tgl. Dok.'," & _
                "b.no_kontrak as 'No. Kontrak'," & _
                "a.jumlah_pemb as 'Jumlah Pemb.'," & _
                "a.nama_alat_angkut as 'Nama Alat Angkut'," & _
                "a.no_segel as 'No. Segel'," & _
                "a.tgl_muat as 'Tgl. Muat'" & _
                "from TRANS_DETPEMBERANGKATAN a inner join TRANS_PERMOHONAN b on a.nomor=b.nomor where a.nomor = " & Val(AltLabelSet.NomorTextBox.Text) & " and a.no_verifikasi = @verif"
                ' This only prepares the command; it runs at the fill step below through
                ' FillFromCommand.
                clsInsert.SetCommand(cm, CType(CommandType.Text, CommandKind))
                clsInsert.AddParameter("@verif", SqlDataType.nvarchar, AltLabelSet.VerifEdit.EditValue, ParamDirection.Input, True)
            Case Is = WRDfasilitator
                ' Keyed by the Kode Trans of the focused row in FasilitatorForm's master grid;
                ' with no join here, No. Kontrak is not among the columns.
                cm = "select no_verifikasi as 'No. Verif'," & _
                "no_doc_angkut as 'No. Dok.'," & _
                "tgl_doc_angkut as 'Tgl. Dok.'," & _
                "jumlah_pemb as 'Jumlah Pemb.'," & _
                "nama_alat_angkut as 'Nama Alat Angkut'," & _
                "no_segel as 'No. Segel'," & _
                "tgl_muat as 'Tgl. Muat'" & _
                "from TRANS_DETPEMBERANGKATAN where kode_trans = " & Val(FasilitatorForm.MasterGridView.GetFocusedRowCellValue("Kode Trans")) & " "
            Case Is = WRDtl
                cm = "select no_verifikasi as 'No. Verif'," & _
                "no_doc_angkut as 'No. Dok.'," & _
                "tgl_doc_angkut as 'Tgl. Dok.'," & _
                "jumlah_pemb as 'Jumlah Pemb.'," & _
                "nama_alat_angkut as 'Nama Alat Angkut'," & _
                "no_segel as 'No. Segel'," & _
                "tgl_muat as 'Tgl. Muat'" & _
                "from TRANS_DETPEMBERANGKATAN where kode_trans = " & Val(TlForm.TransTextBox.Text) & " "
            Case Is = WRDMonitoring
                ' Same join as the konv query but filtered on nomor alone, so rows for every
                ' verification under that nomor are listed.
                cm = "select a.no_verifikasi as 'No. Verif'," & _
                "a.no_doc_angkut as 'No. Dok.'," & _
                "a.tgl_doc_angkut as 'Tgl. Dok.'," & _
                "b.no_kontrak as 'No. Kontrak'," & _
                "a.jumlah_pemb as 'Jumlah Pemb.'," & _
                "a.nama_alat_angkut as 'Nama Alat Angkut'," & _
                "a.no_segel as 'No. Segel'," & _
                "a.tgl_muat as 'Tgl. Muat'" & _
                "from TRANS_DETPEMBERANGKATAN a inner join TRANS_PERMOHONAN b on a.nomor=b.nomor where a.nomor = " & Val(MonitoringForm.NomorTextBox.Text) & " "
        End Select

        ' The konv branch prepared a parameterised command, so it fills from that command; the
        ' other modes only built text in cm and pass it to FillDataSet.
        If AppSettings.currentMode = WRDkonv Then clsInsert.FillFromCommand("Table", dsCari) Else clsInsert.FillDataSet(cm, dsCari)
        _gridControl.DataSource = dsCari.Tables(0).DefaultView
        With _gridView
            ' These lookups use the column aliases from the queries above, and every query shares
            ' these six aliases, so renaming one in a query makes its lookup here fail.
            .Columns("No. Verif").Visible = False
            .Columns("No. Dok.").Caption = "No. Dok. Angkut"
            .Columns("Tgl. Dok.").Caption = "Tgl. Dok. Angkut"
            .Columns("Jumlah Pemb.").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            .Columns("Jumlah Pemb.").Caption = "Jumlah (Kg)"
            .Columns("No. Segel").Caption = "No. Polisi"
            .Columns("Tgl. Muat").Visible = False
            ' With auto width off, BestFitColumns sizes each column to its content and the grid
            ' scrolls sideways instead of squeezing columns.
            .OptionsView.ColumnAutoWidth = False
            .BestFitColumns()
            ' Count makes the footer show the number of rows, not their total; with the n2 format,
            ' three rows display as 3.00.
            .Columns("Jumlah Pemb.").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
            .Columns("Jumlah Pemb.").SummaryItem.DisplayFormat = "{0:n2}"
        End With
    End Sub

    Private Sub GridForm2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' In the first three modes the header shows the caller's verification text; in monitoring
        ' mode it shows the nomor.
        Select Case AppSettings.currentMode
            Case Is = WRDkonv
                _headerTextBox.Text = AltLabelSet.VerifTextBox.Text
                Call RefreshGrid()
            Case Is = WRDfasilitator
                _headerTextBox.Text = FasilitatorForm.VerifTextBox.Text
                Call RefreshGrid()
            Case Is = WRDtl
                _headerTextBox.Text = TlForm.VerifTextBox.Text
                Call RefreshGrid()
            Case Is = WRDMonitoring
                _headerTextBox.Text = MonitoringForm.NomorTextBox.Text
                Call RefreshGrid()
        End Select
    End Sub

    Private Sub _gridView_KeyDown(sender As Object, e As KeyEventArgs) Handles _gridView.KeyDown
        Select Case e.KeyCode
            Case Is = Keys.Delete
                ' Any answer other than Yes leaves the data untouched.
                If MsgBox("Yakin Hapus Data ini ?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                    Exit Sub
                End If
                Select Case AppSettings.currentMode
                    Case Is = WRDkonv
                        ' The grid is not reloaded until RefreshGrid runs, so the focused row's
                        ' values stay readable through every statement in this branch, even after
                        ' its rows are deleted.
                        cm = "delete from TRANS_DETPEMBERANGKATAN where no_verifikasi = " & Val(_gridView.GetFocusedRowCellValue("No. Verif")) & " and no_doc_angkut = " & Val(_gridView.GetFocusedRowCellValue("No. Dok.")) & " and nomor = " & Val(AltLabelSet.NomorTextBox.Text)
                        clsInsert.CallCommandSQL(cm)
                        ' Here the document number is placed into the SQL as raw cell text, not
                        ' through Val.
                        cm = "delete from TRANS_VERIFIKASI where nomor = " & Val(AltLabelSet.NomorTextBox.Text) & " and no_doc_angkut = " & _gridView.GetFocusedRowCellValue("No. Dok.")
                        clsInsert.CallCommandSQL(cm)
                        cm = "delete from TRANS_DETPEMBERANGKATAN where nomor = " & Val(AltLabelSet.NomorTextBox.Text) & " and no_segel = " & _gridView.GetFocusedRowCellValue("No. Segel")
                        clsInsert.CallCommandSQL(cm)
                        Dim dblTerima As Double = 0
                        Dim dblSisa As Double = 0
                        Dim dblJumlah As Double = 0
                        ' Totals are recomputed only after the deletes, so they count just the
                        ' rows that remain; @terima comes back as an output parameter.
                        cm = "select @terima = isnull(sum(jumlah_pemb),0) from TRANS_DETPEMBERANGKATAN where nomor = " & Val(AltLabelSet.NomorTextBox.Text) & " and no_verifikasi = @verif"
                        clsInsert.SetCommand(cm, CType(CommandType.Text, CommandKind))
                        clsInsert.AddParameter("@terima", SqlDataType.float, 0, ParamDirection.Output, True)
                        clsInsert.AddParameter("@verif", SqlDataType.nvarchar, _gridView.GetFocusedRowCellValue("No. Verif"), ParamDirection.Input, True)
                        clsInsert.ExecuteCommand()
                        ' The output value is read only after ExecuteCommand has run the prepared
                        ' command.
                        dblTerima = CDbl(clsInsert.GetParameterValue("@terima"))
                        ' CallSPBalikin's result is converted with CDbl; isnull makes the sum 0
                        ' when no rows match.
                        cm = "select isnull(sum(jumlah_pemb),0) from TRANS_DETPEMBERANGKATAN where nomor = " & Val(AltLabelSet.NomorTextBox.Text) & " and tgl_doc_angkut = '" & _gridView.GetFocusedRowCellValue("Tgl. Dok.") & "'"
                        dblSisa = CDbl(clsInsert.CallSPBalikin(cm))
                        cm = "select isnull(sum(jumlah_pemb),0) from TRANS_DETPEMBERANGKATAN where nomor = " & Val(AltLabelSet.NomorTextBox.Text) & " and no_doc_angkut = '" & _gridView.GetFocusedRowCellValue("No. Dok.") & "'"
                        dblJumlah = CDbl(clsInsert.CallSPBalikin(cm))
                        ' If the remaining rows for this verification sum to 400, the date sum to
                        ' 250 and the document sum to 150, the request row gets 400, 250 and 150
                        ' in these three columns.
                        cm = "Update TRANS_PERMOHONAN set jumlah_pemb_terima = " & dblTerima & ",sisa_pemb = " & dblSisa & ",jumlah_pemb = " & dblJumlah & "where nomor = " & Val(AltLabelSet.NomorTextBox.Text)
                        clsInsert.CallCommandSQL(cm)
                        ' The grid is refreshed, the form closed, and only then is the caller
                        ' asked to redraw, so the caller shows the rows as they are after the
                        ' deletes.
                        Call RefreshGrid()
                        Me.Close()
                        Call AltLabelSet.MasterView()
                        Call AltLabelSet.DetailView("", 0)
                    Case Is = WRDfasilitator
                        ' Both keys go through Val here, and the owning transaction comes from the
                        ' focused master row of FasilitatorForm.
                        cm = "delete from TRANS_DETPEMBERANGKATAN where no_doc_angkut = " & Val(_gridView.GetFocusedRowCellValue("No. Dok.")) & " and tgl_doc_angkut = " & Val(_gridView.GetFocusedRowCellValue("Tgl. Dok.")) & " and kode_trans = " & Val(FasilitatorForm.MasterGridView.GetFocusedRowCellValue("Kode Trans"))
                        clsInsert.CallCommandSQL(cm)
                        cm = "delete from TRANS_VERIFIKASI where nomor = " & Val(FasilitatorForm.MasterGridView.GetFocusedRowCellValue("Kode Trans")) & " and no_verifikasi = " & _gridView.GetFocusedRowCellValue("No. Verif")
                        clsInsert.CallCommandSQL(cm)
                        cm = "delete from TRANS_DETPEMBERANGKATAN where kode_trans = " & Val(FasilitatorForm.MasterGridView.GetFocusedRowCellValue("Kode Trans")) & " and no_doc_angkut = " & _gridView.GetFocusedRowCellValue("No. Dok.")
                        clsInsert.CallCommandSQL(cm)
                        Call RefreshGrid()
                        Me.Close()
                        Call FasilitatorForm.MasterView()
                        Call TlForm.DetailView("", 0)
                    Case Is = WRDtl
                        ' TL mode deletes the detail and verification rows, then zeroes total_sisa
                        ' for any verification rows still carrying that transaction and
                        ' verification number.
                        cm = "delete from TRANS_DETPEMBERANGKATAN where no_verifikasi = " & Val(_gridView.GetFocusedRowCellValue("No. Verif")) & " and no_doc_angkut = " & Val(_gridView.GetFocusedRowCellValue("No. Dok.")) & " and kode_trans = " & Val(TlForm.TransTextBox.Text)
                        clsInsert.CallCommandSQL(cm)
                        cm = "delete from TRANS_VERIFIKASI where kode_trans = " & Val(TlForm.TransTextBox.Text) & " and no_verifikasi = " & _gridView.GetFocusedRowCellValue("No. Verif")
                        clsInsert.CallCommandSQL(cm)
                        cm = "update TRANS_VERIFIKASI set total_sisa = 0 where kode_trans = " & Val(TlForm.TransTextBox.Text) & " and no_verifikasi = " & _gridView.GetFocusedRowCellValue("No. Verif")
                        clsInsert.CallCommandSQL(cm)
                        Call RefreshGrid()
                        Me.Close()
                        Call TlForm.MasterView()
                        Call TlForm.DetailView("", 0)
                    Case Is = WRDMonitoring
                        cm = "delete from TRANS_DETPEMBERANGKATAN where no_verifikasi = " & Val(_gridView.GetFocusedRowCellValue("No. Verif")) & " and no_doc_angkut = " & Val(_gridView.GetFocusedRowCellValue("No. Dok.")) & " and nomor = " & Val(MonitoringForm.NomorTextBox.Text)
                        clsInsert.CallCommandSQL(cm)
                        cm = "delete from TRANS_VERIFIKASI where kode_trans = " & Val(MonitoringForm.NomorTextBox.Text) & " and no_doc_angkut = " & _gridView.GetFocusedRowCellValue("No. Dok.")
                        clsInsert.CallCommandSQL(cm)
                        ' Monitoring mode does not recompute totals; it only sets
                        ' jumlah_pemb_terima to 0 on the matching request row.
                        cm = "update TRANS_PERMOHONAN set jumlah_pemb_terima = 0 where nomor = " & Val(MonitoringForm.NomorTextBox.Text) & " and no_segel = " & _gridView.GetFocusedRowCellValue("No. Segel")
                        clsInsert.CallCommandSQL(cm)
                        Call RefreshGrid()
                        Me.Close()
                        Call MonitoringForm.MasterView()
                        Call MonitoringForm.DetailView("")
                End Select

            Case Is = Keys.F10
                Dim intJumlahPemb As Double = 0
                ' Sums the amount column over all rows now in the grid, e.g. rows of 100 and 250.5
                ' give 350.5; an empty grid gives 0, and that 0 is still written below.
                For i As Integer = 0 To _gridView.RowCount - 1
                    intJumlahPemb += Val(_gridView.GetRowCellValue(i, "Jumlah Pemb."))
                Next

                Select Case AppSettings.currentMode
                    Case Is = WRDkonv
                        ' In konv mode the same sum goes into both the received and the remaining
                        ' columns of the request row.
                        cm = "Update TRANS_PERMOHONAN set jumlah_pemb_terima = " & intJumlahPemb & ",sisa_pemb = " & intJumlahPemb & "where nomor = " & Val(AltLabelSet.NomorTextBox.Text)
                        clsInsert.CallCommandSQL(cm)
                        Me.Close()
                        Call AltLabelSet.MasterView()
                        Call AltLabelSet.DetailView("", 0)
                    Case Is = WRDMonitoring
                        ' In monitoring mode the sum goes into TRANS_VERIFIKASI, matched on
                        ' no_verifikasi against the value in MonitoringForm's nomor box; other
                        ' modes do nothing on F10.
                        cm = "Update TRANS_VERIFIKASI set total_pemberangkatan = " & intJumlahPemb & ",total_sisa = " & intJumlahPemb & " where no_verifikasi = " & Val(MonitoringForm.NomorTextBox.Text)
                        clsInsert.CallCommandSQL(cm)
                        Me.Close()
                        Call MonitoringForm.MasterView()
                        Call MonitoringForm.DetailView("")
                End Select
        End Select
    End Sub


    Private Sub _sumMenuItem_Click(sender As Object, e As EventArgs) Handles _sumMenuItem.Click
        ' Only konv mode is handled, so in any other mode the menu item does nothing.
        Select Case AppSettings.currentMode
            Case Is = WRDkonv
                Dim intJumlahPemb As Double = 0
                cm = "select jumlah_pemb_terima from trans_permohonan where nomor = " & Val(AltLabelSet.NomorTextBox.Text)
                clsInsert.CallCommandSQL(cm)
                ' Same summation as the F10 path: each row's amount through Val, added up.
                For i As Integer = 0 To _gridView.RowCount - 1
                    intJumlahPemb += Val(_gridView.GetRowCellValue(i, "Jumlah Pemb."))
                Next

                ' Writes the sum to both columns exactly as F10 does in konv mode, then closes and
                ' redraws the caller.
                cm = "Update TRANS_PERMOHONAN set jumlah_pemb_terima = " & intJumlahPemb & ",sisa_pemb = " & intJumlahPemb & "where nomor = " & Val(AltLabelSet.NomorTextBox.Text)
                clsInsert.CallCommandSQL(cm)
                Me.Close()
                Call AltLabelSet.MasterView()
                Call AltLabelSet.DetailView("", 0)
        End Select
    End Sub
End Class

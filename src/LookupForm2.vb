' Lists the vehicle rows for a catalog entry chosen on one of three label-set forms, and lets the
' user write the focused row or a total back to that catalog. AppSettings.ptj decides which form,
' AltLabelSet, BaseLabelSet or CargoLabelSet, supplies the catalog id and code in every method.
' Load copies the catalog code into txtKode and calls LoadData, which runs a stored procedure and
' binds its first result table to the grid. GridView_KeyDown reads the focused or all grid rows,
' runs a chain of SQL statements through vkn, closes this form and then refreshes the owning form.
' All SQL text passes through the shared field kons.
Partial Class LookupForm2

    ''' <summary>
    ''' Every query and update in this form goes through this one data-access instance.
    ''' </summary>
    Private vkn As New DataAccess3
    ''' <summary>
    ''' Each SQL step overwrites this text before handing it to vkn, so it only holds the most
    ''' recent statement.
    ''' </summary>
    Dim kons As String
    ''' <summary>
    ''' Kept for the form's lifetime and refilled by each LoadData call.
    ''' </summary>
    Dim Ds As DataSet = New DataSet
#Region "Daftar"
    Public Sub LoadData()
        ' Clear empties the rows of existing tables so a reload does not add to the previous
        ' result.
        Ds.Clear()
        ' Val turns the id text into a number, so "12abc" becomes 12 and non-numeric text becomes
        ' 0. If ptj matches no case, kons keeps whatever statement it last held.
        Select Case AppSettings.ptj
            Case "user1"
                kons = "EXEC SP_TampilDaftarMobil_bung '" & Val(My.Forms.AltLabelSet.txtCatalogId.Text) & "'"
            Case "user2"
                kons = "EXEC SP_TampilDaftarMobil_bung '" & Val(My.Forms.BaseLabelSet.txtCatalogId.Text) & "'"
            Case "user3"
                kons = "EXEC SP_TampilDaftarMobil_bung '" & Val(My.Forms.CargoLabelSet.txtCatalogId.Text) & "'"
        End Select
        vkn.showData(kons, Ds)
        ' The procedure must return at least one table that contains the columns named below, or
        ' the column lookups fail.
        GridControl1.DataSource = Ds.Tables(0).DefaultView
        With GridView1
            .Columns("id_kendaraan").Visible = False
            .Columns("kode_mobil").Caption = "Kode Mobil"
            .Columns("nama_mobil").Caption = "Mobil"
            .Columns("jenis_mobil").Caption = "Jenis Mobil"
            ' With auto width off, BestFitColumns sizes each column to its content and the grid
            ' scrolls sideways instead of squeezing.
            .OptionsView.ColumnAutoWidth = False
            .BestFitColumns()
            ' The footer counts rows in kode_mobil but formats that count as currency, so 5 rows
            ' show as 5.00 with the culture's currency symbol.
            .Columns("kode_mobil").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
            .Columns("kode_mobil").SummaryItem.DisplayFormat = "{0:c2}"
        End With
    End Sub
    Private Sub LookupForm2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' LoadData runs only for a recognised ptj value, so the grid stays unbound otherwise.
        Select Case AppSettings.ptj
            Case "user1"
                txtKode.Text = My.Forms.AltLabelSet.txtCatalogCode.Text
                LoadData()
            Case "user2"
                txtKode.Text = My.Forms.BaseLabelSet.txtCatalogCode.Text
                LoadData()
            Case "user3"
                txtKode.Text = My.Forms.CargoLabelSet.txtCatalogCode.Text
                LoadData()
        End Select
    End Sub
    Private Sub GridView_KeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Delete
                ' Nothing is written unless the user answers Yes.
                If MsgBox("Apa anda yakin hapus data ini ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Select Case AppSettings.ptj
                        Case "user1"
                            ' The description is joined on the server from the focused row, so
                            ' code "B01" and name "Sedan" become "B01 - Sedan".
                            kons = "UPDATE CATALOG_bung SET CATALOG_DESC = '" & GridView1.GetFocusedRowCellValue("kode_mobil") & "' + ' - ' + '" & GridView1.GetFocusedRowCellValue("nama_mobil") & "' WHERE CATALOG = " & Val(My.Forms.AltLabelSet.txtCatalogId.Text)
                            vkn.doExec(kons)

                            ' In this branch the vehicle is re-linked only when a control row for
                            ' item_kendaraan exists. The other branches re-link unconditionally.
                            kons = "IF((SELECT COUNT(*) FROM adapp_control_bung WHERE TABLE_NAME = 'item_kendaraan') > 0) UPDATE item_kendaraan SET id_kategori = '" & Val(My.Forms.AltLabelSet.txtCatalogId.Text) & "' WHERE id_kendaraan = " & GridView1.GetFocusedRowCellValue("id_kendaraan")
                            vkn.doExec(kons)

                            ' The catalog id is stamped on the control row whose last_id equals
                            ' the focused vehicle id.
                            kons = "UPDATE adapp_control_bung SET last_action = '" & Val(My.Forms.AltLabelSet.txtCatalogId.Text) & "' WHERE table_name = 'item_kendaraan' AND last_id = " & GridView1.GetFocusedRowCellValue("id_kendaraan")
                            vkn.doExec(kons)

                            ' The three totals are recomputed from every item_kendaraan row now
                            ' linked to this catalog: row count, sum of jumlah and sum of berat.
                            Dim total1 As Double = 0
                            Dim total2 As Double = 0
                            Dim total3 As Double = 0
                            kons = "SELECT COUNT(*) FROM item_kendaraan WHERE id_kategori = '" & Val(My.Forms.AltLabelSet.txtCatalogId.Text) & "'"
                            total1 = CDbl(vkn.getValue(kons))
                            ' ISNULL turns the sum over no rows into 0, so CDbl never receives a
                            ' DBNull.
                            kons = "SELECT ISNULL(SUM(jumlah), 0) FROM item_kendaraan WHERE id_kategori = '" & Val(My.Forms.AltLabelSet.txtCatalogId.Text) & "'"
                            total2 = CDbl(vkn.getValue(kons))
                            kons = "SELECT ISNULL(SUM(berat), 0) FROM item_kendaraan WHERE id_kategori = '" & Val(My.Forms.AltLabelSet.txtCatalogId.Text) & "'"
                            total3 = CDbl(vkn.getValue(kons))
                            ' Totals are written as quoted text produced by Double-to-string
                            ' conversion in the current culture.
                            kons = "UPDATE CATALOG_bung SET QTY1 = '" & total1 & "', QTY2 = '" & total2 & "', QTY3 = '" & total3 & "' WHERE CATALOG = " & Val(My.Forms.AltLabelSet.txtCatalogId.Text)
                            vkn.doExec(kons)

                            ' The grid is reloaded before the form closes, and the owner's
                            ' catatlog runs after Close.
                            LoadData()
                            Me.Close()
                            My.Forms.AltLabelSet.catatlog("", 0)
                        Case "user2"
                            kons = "UPDATE CATALOG_bung SET CATALOG_DESC = '" & GridView1.GetFocusedRowCellValue("kode_mobil") & "' + ' - ' + '" & GridView1.GetFocusedRowCellValue("nama_mobil") & "' WHERE CATALOG = " & Val(My.Forms.BaseLabelSet.txtCatalogId.Text)
                            vkn.doExec(kons)

                            kons = "UPDATE item_kendaraan SET id_kategori = '" & Val(My.Forms.BaseLabelSet.txtCatalogId.Text) & "' WHERE id_kendaraan = " & GridView1.GetFocusedRowCellValue("id_kendaraan")
                            vkn.doExec(kons)

                            kons = "UPDATE adapp_control_bung SET last_action = '" & Val(My.Forms.BaseLabelSet.txtCatalogId.Text) & "' WHERE table_name = 'item_kendaraan' AND last_id = " & GridView1.GetFocusedRowCellValue("id_kendaraan")
                            vkn.doExec(kons)

                            ' This branch reloads the grid before recomputing totals, not after.
                            LoadData()
                            Dim total1 As Double = 0
                            Dim total2 As Double = 0
                            Dim total3 As Double = 0
                            kons = "SELECT COUNT(*) FROM item_kendaraan WHERE id_kategori = '" & Val(My.Forms.BaseLabelSet.txtCatalogId.Text) & "'"
                            total1 = CDbl(vkn.getValue(kons))
                            kons = "SELECT ISNULL(SUM(jumlah), 0) FROM item_kendaraan WHERE id_kategori = '" & Val(My.Forms.BaseLabelSet.txtCatalogId.Text) & "'"
                            total2 = CDbl(vkn.getValue(kons))
                            kons = "SELECT ISNULL(SUM(berat), 0) FROM item_kendaraan WHERE id_kategori = '" & Val(My.Forms.BaseLabelSet.txtCatalogId.Text) & "'"
                            total3 = CDbl(vkn.getValue(kons))
                            kons = "UPDATE CATALOG_bung SET QTY1 = '" & total1 & "', QTY2 = '" & total2 & "', QTY3 = '" & total3 & "' WHERE CATALOG = " & Val(My.Forms.BaseLabelSet.txtCatalogId.Text)
                            vkn.doExec(kons)

                            Me.Close()
                            ' The owner form is refreshed in two steps, sql_obyekCosting first and
                            ' then catatlog.
                            My.Forms.BaseLabelSet.sql_obyekCosting()
                            My.Forms.BaseLabelSet.catatlog("", 0, "")
                        ' This branch updates the description, the link and the control row but
                        ' does not recompute QTY totals.
                        Case "user3"
                            kons = "UPDATE CATALOG_bung SET CATALOG_DESC = '" & GridView1.GetFocusedRowCellValue("kode_mobil") & "' + ' - ' + '" & GridView1.GetFocusedRowCellValue("nama_mobil") & "' WHERE CATALOG = " & Val(My.Forms.CargoLabelSet.txtCatalogId.Text)
                            vkn.doExec(kons)

                            kons = "UPDATE item_kendaraan SET id_kategori = '" & Val(My.Forms.CargoLabelSet.txtCatalogId.Text) & "' WHERE id_kendaraan = " & GridView1.GetFocusedRowCellValue("id_kendaraan")
                            vkn.doExec(kons)

                            kons = "UPDATE adapp_control_bung SET last_action = '" & Val(My.Forms.CargoLabelSet.txtCatalogId.Text) & "' WHERE table_name = 'item_kendaraan' AND last_id = " & GridView1.GetFocusedRowCellValue("id_kendaraan")
                            vkn.doExec(kons)

                            LoadData()
                            Me.Close()
                            ' Here catatlog receives the second argument as the string "0".
                            My.Forms.CargoLabelSet.catatlog("", "0")

                    End Select
                End If

            Case Keys.F10

                ' z adds up Val of the "code" cell in each row the view currently shows, so values
                ' 2, 3 and "5x" give 10.
                Dim z As Double = 0
                For i = 0 To GridView1.RowCount - 1
                    z += Val(GridView1.GetRowCellValue(i, "code"))
                Next

                Select Case AppSettings.ptj
                    Case "user1"
                        ' The description becomes the total followed by ". Item", for example "10.
                        ' Item", and CATALOG_QTY receives the same total.
                        kons = "UPDATE CATALOG_bung SET CATALOG_DESC = '" & z & "' + '. Item', CATALOG_QTY = '" & z & "' WHERE CATALOG = " & Val(My.Forms.AltLabelSet.txtCatalogId.Text)
                        vkn.doExec(kons)

                        Me.Close()
                        ' Each owner form is refreshed with its own method before catatlog:
                        ' rd_general here, sql_obyekCosting for user2 and sql_muatan for user3.
                        My.Forms.AltLabelSet.rd_general()
                        My.Forms.AltLabelSet.catatlog("", 0)
                    Case "user2"
                        kons = "UPDATE CATALOG_bung SET CATALOG_DESC = '" & z & "' + '. Item', CATALOG_QTY = '" & z & "' WHERE CATALOG = " & Val(My.Forms.BaseLabelSet.txtCatalogId.Text)
                        vkn.doExec(kons)

                        Me.Close()
                        My.Forms.BaseLabelSet.sql_obyekCosting()
                        My.Forms.BaseLabelSet.catatlog("", 0, "")
                    Case "user3"
                        kons = "UPDATE CATALOG_bung SET CATALOG_DESC = '" & z & "' + '. Item', CATALOG_QTY = '" & z & "' WHERE CATALOG = " & Val(My.Forms.CargoLabelSet.txtCatalogId.Text)
                        vkn.doExec(kons)

                        Me.Close()
                        My.Forms.CargoLabelSet.sql_muatan()
                        My.Forms.CargoLabelSet.catatlog("", "0")

                End Select
        End Select
    End Sub
#End Region

End Class

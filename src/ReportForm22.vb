' Builds a per-driver report: a lookup picks the driver, dtStart and dtSum bound a date range, and
' BuildReport runs one large query plus two scalar queries, then binds the result to GridView1
' with footer and group summaries. The bound table is a clone of the query table with one extra
' first row, tagged "GAPH", that carries the allowance total and voucher count so they fall into
' the same columns as the detail rows. The group summary under nmkom is computed by the
' CustomSummaryCalculate handler through the shared nfrom and nto fields. Load fills the lookup
' and dates before any button can build the report, and the print preview and xls export both work
' on whatever BuildReport last bound.
Imports DevExpress.Data
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSplashScreen

Public Class ReportForm22

    ''' <summary>
    ''' _dataSet is reused by every BuildReport run, and its rows are cleared at the start of each
    ''' run so rows from an earlier driver or range are not mixed into Tables(0).
    ''' </summary>
    Dim _dataSet As System.Data.DataSet = New System.Data.DataSet
    Dim _lookupDataSet As System.Data.DataSet = New System.Data.DataSet
    Dim _dataAccess As DataAccess3 = New DataAccess3

    ''' <summary>
    ''' msg holds the SQL text most recently built. Every query in this class is assembled in it
    ''' just before being passed to _dataAccess, so its value is only meaningful right after
    ''' assignment.
    ''' </summary>
    Dim msg As String
    Dim [from] As String = ""
    Dim to_ As String = ""
    ''' <summary>
    ''' nfrom and nto are running totals for the custom summary handler. Every summary Start resets
    ''' them, so they hold only the sums for the group currently being calculated.
    ''' </summary>
    Dim nfrom As Double = 0.0
    Dim nto As Double = 0.0

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Binds the lookup to the first table of the query result, showing name and storing code as
    ''' EditValue. The result must contain code, company_code, name and id columns, because each is
    ''' fetched by name after PopulateColumns, and a missing one returns Nothing, which makes the
    ''' property access throw. Despite its name, Load uses it for the driver list.
    ''' </summary>
    Public Sub ConfigureCompanyLookUp(ByVal lookUp As DevExpress.XtraEditors.LookUpEdit, ByVal query As String, ByVal caption As String)
        Dim _do As DataSet = New DataSet
        msg = query
        _dataAccess.FillDataSet(msg, _do)
        lookUp.Properties.DataSource = _do.Tables(0)
        lookUp.Properties.DisplayMember = "name"
        lookUp.Properties.ValueMember = "code"
        lookUp.Properties.PopulateColumns()
        lookUp.Properties.Columns("code").Visible = False
        lookUp.Properties.Columns("company_code").Visible = False
        lookUp.Properties.Columns("name").Caption = caption
        lookUp.Properties.Columns("id").Caption = "ID"
        lookUp.Properties.PopupWidth = 600
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value stays inside a quoted SQL literal. The &amp; ""
    ''' concatenation first turns Nothing into an empty string. For example, O'Neil becomes O''Neil.
    ''' </summary>
    Private Shared Function SqlValue(ByVal value As Object) As String
        Return Replace(CStr(value & ""), "'", "''")
    End Function

    ''' <summary>
    ''' Rebuilds the grid from scratch. Columns are cleared so they are regenerated from the new
    ''' table and the loaded layout. Data, layout, summaries and column options are then applied in
    ''' that order, and the summaries come after binding and layout because they look columns up by
    ''' name.
    ''' </summary>
    Public Sub BuildReport()
        GridView1.Columns.Clear()

        Dim table As DataTable = New DataTable
        _dataSet.Clear()

        ' The inner part unions two SPBM branches for the chosen driver and range, cashcredit 'C'
        ' first and 'K' second, and both skip the two excluded statuses. 'Total UM' multiplies the
        ' SPB quantity by the newest rate whose tanggal_berlaku is on or before the SPBM date,
        ' rounds to two decimals and falls back to 0. For example, qty 10 at rate 12500.255 gives
        ' 125002.55. The cash request tables are summed per reference before joining, so each SPBM
        ' keeps one row. nmdrv tries the driver by id, then by name, then ''.
        msg = "select * From (Select SURAT.cashcredit as 'Kode',NO_SURAT as 'No. Transaksi', TANGGAL_SPBM as 'Tanggal',nmdrv,nmkom,nmdes,nmtoll,premi,potutang1,potutang2,potparkir1,potparkir2 from (" &
            " SELECT A.*,isnull(drv1.name,isnull(drv2.name,'')) as 'nmdrv', isnull(konsig.NAMA_KONSIG,rata.NAMA_RATAKONSIG) as nmkom" &
            ",isnull(des.NAMA_DESTINASI,destr.NAMA_DESTINASI) as nmdes,isnull(toll.keterangan,'') as 'nmtoll'," &
            " isnull(cc.crc_nominal,0) as ccnom," &
            " Isnull(cb.crb_nominal,0) as cbnom," &
            " isnull(ct.crt_nominal,0) as ctnom," &
            " isnull(cy.cry_value,0) as cynom," &
            " isnull(cp.CRP_VALUE,0) as cpnom," &
            " isnull(ccso.so_nominal,0) as ccsonom," &
            " isnull(cte.ctu_nominal,0) as ctenom" &
            " from (" &
            " SELECT SPBM.CASHCREDIT,SPBM.BEBAN_SOPIR,SPBM.UANG_JALAN1,SPBM.UANG_JALAN,SPBM.BS1,SPBM.UANG_TOLL,SPBM.VALUASI, SPBM.TANGGAL_SPBM,SPBM.DRIVER_CODE, isnull(vch.NO_RIT,'NR') as 'No Req. Ritasi',SPBM.RATA_KONSIG, SPBM.NO_SPBM, SPBM.TANGGAL_BERANGKAT, SPBM.NO_DO, SPBM.BERANGKAT, SPBM.TUJUAN_SPBM, SPBM.NO_POLISI, SPBM.NAMA_DRIVER, " &
            " SPBM.KERANGKA, SPBM.STATUS_SPBM, SPBM.BARANG, SPBM.QTY,ROUND(isnull(spb.QTY * isnull((select TOP 1 PRICE from (select * from SPB_HARGA_RATE_tr where tanggal_berlaku <= SPBM.TANGGAL_SPBM ) AS y ORDER BY TANGGAL_BERLAKU DESC),0),2),0) AS 'Total UM',SPBM.SATUAN, spb.valuasi AS 'Nilai SPBM', " &
            " SPBM.EXTRA_ORDER,SPBM.AMBIL_BONGKAR, SPBM.SPB_CODE AS 'REF SPB', SPBM.KONSIG_CODE,'0' as 'Sudah Dibayar'  FROM SPBM_TR AS SPBM LEFT JOIN " &
            " (SELECT NO_RIT,NO_SPBM,RIT FROM dbo.Request_Ritasi_tr) vch " &
            " ON SPBM.NO_SPBM = vch.NO_SPBM" &
            " LEFT JOIN (select A.no_spb, A.ton as 'berat', (select SUM(b.qty)  from spb_tr as b where b.stok_date <= a.stok_date and b.no_spb = a.no_spb) as 'diangkut', isnull(A.qty - (select SUM(b.qty)  from spb_tr as b where b.stok_date <= a.stok_date and b.no_spb = a.no_spb),A.qty) as 'sisa' , A.cust_code, A.konsig_code, A.barang, A.qty, A.satuan, A.real_qty, A.sisa_qty, A.tanggal, A.harga , A.jenis_brg, A.harga_tipe, A.stok_date, A.carton, A.valuasi  from spb_tr as A where A.type_transaksi <> 'INSENTIF' ) AS SPB ON SPB.NO_SPB = SPBM.SPB_CODE" &
            " where SPBM.DRIVER_CODE = '" & SqlValue(Dpkod.EditValue) &
            "' and SPBM.TANGGAL_SPBM between '" & Format(dtStart.Value, "yyyy-MM-dd") &
            "' and '" & Format(dtSum.Value, "yyyy-MM-dd") &
            "' and SPBM.STATUS_SPBM<>'SPBM KOREKSI' and SPBM.STATUS_SPBM<>'SPBM BATAL'" &
            " and SPBM.cashcredit ='C'" &
            " Group By SPBM.DRIVER_CODE, SPBM.NO_SPBM, SPBM.TANGGAL_BERANGKAT, SPBM.CASHCREDIT,SPBM.BEBAN_SOPIR,SPBM.UANG_JALAN1,SPBM.UANG_JALAN,SPBM.BS1,SPBM.UANG_TOLL,SPBM.VALUASI, SPBM.NO_DO, SPBM.BERANGKAT, SPBM.TUJUAN_SPBM, SPBM.NO_POLISI, SPBM.NAMA_DRIVER, SPBM.RATA_KONSIG, SPBM.KERANGKA, SPBM.STATUS_SPBM, SPBM.BARANG, SPBM.QTY, SPBM.SATUAN,SPBM.SPB_CODE, spb.VALUASI, SPBM.EXTRA_ORDER,SPBM.TANGGAL_SPBM,vch.NO_RIT, SPBM.KONSIG_CODE, SPBM.AMBIL_BONGKAR,spb.qty" &
            " UNION ALL" &
            " SELECT SPBM.CASHCREDIT,SPBM.BEBAN_SOPIR,SPBM.UANG_JALAN1,SPBM.UANG_JALAN,SPBM.BS1,SPBM.UANG_TOLL,SPBM.VALUASI, SPBM.TANGGAL_SPBM,SPBM.DRIVER_CODE, isnull(vch.NO_RIT,'NR') as 'No Req. Ritasi',SPBM.RATA_KONSIG, SPBM.NO_SPBM, SPBM.TANGGAL_BERANGKAT,  " &
            " SPBM.NO_DO, SPBM.BERANGKAT, SPBM.TUJUAN_SPBM, SPBM.NO_POLISI, SPBM.NAMA_DRIVER,  " &
            " SPBM.KERANGKA, SPBM.STATUS_SPBM, SPBM.BARANG, SPBM.QTY,ROUND(isnull(spb.QTY * isnull((select TOP 1 PRICE from (select * from SPB_HARGA_RATE_tr where tanggal_berlaku <= SPBM.TANGGAL_SPBM ) AS y ORDER BY TANGGAL_BERLAKU DESC),0),2),0) AS 'Total UM', SPBM.SATUAN, spb.valuasi AS 'Nilai SPBM', " &
            " SPBM.EXTRA_ORDER, SPBM.AMBIL_BONGKAR ,SPBM.SPB_CODE AS 'REF SPB', SPBM.KONSIG_CODE,'0' as 'Sudah Dibayar'  FROM spbm_tr AS SPBM LEFT JOIN " &
            " (SELECT NO_RIT,NO_SPBM,RIT FROM dbo.Request_Ritasi_tr) vch" &
            " ON SPBM.NO_SPBM = vch.NO_SPBM left join  " &
            " (select A.no_spb, A.ton as 'berat', (select SUM(b.qty)  from spb_tr as b where b.stok_date <= a.stok_date and b.no_spb = a.no_spb) as 'diangkut', isnull(A.qty - (select SUM(b.qty)  from spb_tr as b where b.stok_date <= a.stok_date and b.no_spb = a.no_spb),A.qty) as 'sisa' , A.cust_code, A.konsig_code, A.barang, A.qty, A.satuan, A.real_qty, A.sisa_qty, A.tanggal, A.harga , A.jenis_brg, A.harga_tipe, A.stok_date, A.carton, A.valuasi  from spb_tr as A where A.type_transaksi <> 'INSENTIF' ) AS SPB ON SPB.NO_SPB = SPBM.SPB_CODE" &
            " where SPBM.DRIVER_CODE = '" & SqlValue(Dpkod.EditValue) &
            "' and SPBM.TANGGAL_SPBM between '" & Format(dtStart.Value, "yyyy-MM-dd") &
            "' and '" & Format(dtSum.Value, "yyyy-MM-dd") &
            "' and SPBM.STATUS_SPBM<>'SPBM KOREKSI' and SPBM.STATUS_SPBM<>'SPBM BATAL' and SPBM.cashcredit ='K'" &
            " Group By SPBM.DRIVER_CODE, SPBM.CASHCREDIT,SPBM.BEBAN_SOPIR,SPBM.UANG_JALAN1,SPBM.UANG_JALAN,SPBM.BS1,SPBM.UANG_TOLL,SPBM.VALUASI,SPBM.NO_SPBM, SPBM.TANGGAL_BERANGKAT, SPBM.NO_DO, SPBM.BERANGKAT, SPBM.TUJUAN_SPBM, SPBM.NO_POLISI, SPBM.NAMA_DRIVER, SPBM.RATA_KONSIG, SPBM.KERANGKA, SPBM.STATUS_SPBM, SPBM.BARANG, SPBM.QTY, SPBM.SATUAN,SPBM.SPB_CODE, spb.VALUASI, SPBM.EXTRA_ORDER,SPBM.TANGGAL_SPBM,vch.NO_RIT, SPBM.KONSIG_CODE, SPBM.AMBIL_BONGKAR,spb.qty" &
            ") As A " &
            " left join (select CRP_NUM_REFF, sum(CRP_VALUE) as CRP_VALUE from CASH_REQUEST_PENAMBAH_TR where CRP_CODE in ('BU','BK','BT') Group By CRP_NUM_REFF) as cp on cp.CRP_NUM_REFF = A.NO_SPBM" &
            " left join (select CRT_NUM_REFF,sum(CRT_NOMINAL) as crt_nominal from Cash_Request_Tol_tr Group By CRT_NUM_REFF) as ct on ct.CRT_NUM_REFF = A.NO_SPBM" &
            " left join (select CRY_NUM_REFF,sum(CRY_VALUE) as cry_value from Cash_Request_Ferry_tr Group By CRY_NUM_REFF) as cy on cy.CRY_NUM_REFF = A.NO_SPBM" &
            " left join (select CRB_NUM_REFF,sum(CRB_NOMINAL) as crb_nominal from Cash_Request_Bensin_tr Group By CRB_NUM_REFF) as cb on cb.CRB_NUM_REFF = A.NO_SPBM" &
            " left join (select CRC_NUM_REFF,sum(CRC_NOMINAL) as crc_nominal from Cash_Request_Catering_tr Group By CRC_NUM_REFF) as cc on cc.CRC_NUM_REFF = A.NO_SPBM" &
            " left join (select spbm_id,sum(so_nominal) as so_nominal from cash_request_sumbangan_tr Group by spbm_id) as ccso On ccso.spbm_id = A.no_spbm" &
            " left join (select ctu_num_reff,sum(ctu_nominal) as ctu_nominal from Cash_Request_Tambahan_Um_tr Group by ctu_num_reff) as cte on cte.ctu_num_reff = A.no_spbm" &
            " LEFT JOIN DRIVER_tr AS drv1 ON drv1.id = A.driver_CODE" & vbCrLf &
            " LEFT JOIN DRIVER_tr AS drv2 ON drv2.name = A.nama_DRIVER" & vbCrLf &
            " LEFT JOIN KONSIGNE_tr AS konsig ON konsig.KONSIG_CODE = A.KONSIG_CODE" & vbCrLf &
            " LEFT JOIN RATA_KONSIG_tr AS rata ON rata.ID = A.rata_konsig" & vbCrLf &
            " LEFT JOIN DESTINASI_TR AS DES ON DES.DESTINASI_ID = konsig.DESTINASI_ID" & vbCrLf &
            " LEFT JOIN DESTINASI_RATA_TR AS DESTR ON DESTR.DESTINASI_ID = rata.DESTINASI_ID" & vbCrLf &
            " LEFT JOIN tarif_toll as toll ON toll.tarif_id = a.ambil_bongkar" & vbCrLf &
            ") AS SURAT" & vbCrLf &
            " Left Join (select X.* from (" &
            " select CBBH_DETAIL_TR.no_transaksi, 0 as 'nilai', 0 as 'turun', CBBH_TR.tanggal_berangkat as 'tgl. jalan', CBBH_TR.tanggal_kembali_dooring as 'tgl. kembali muat'" &
            " ,CBBH_DETAIL_TR.premi AS Premi, '0' AS 'pot. Hutang upah', '0' as 'pendapatan lain'" &
            " ,CBBH_DETAIL_TR.potongan_hutang_upah_bulan_1 AS potutang1" &
            " ,CBBH_DETAIL_TR.potongan_hutang_upah_bulan_2 AS potutang2" &
            " ,CBBH_DETAIL_TR.potongan_parkir_bulan_1 AS potparkir1" &
            " ,CBBH_DETAIL_TR.potongan_parkir_bulan_2 AS potparkir2" &
            " From" &
            " (SELECT A.* From (" &
            " SELECT ROW_NUMBER()Over" &
            "         (Partition By spbm.no_spbm order by CBBH_tr.no_transaksi)as code" &
            "         ,CBBH_tr.no_transaksi, spbm.NO_SPBM AS 'No. SPBM'" &
            "        From cbbh_tr" &
            " Left Join request_ritasi_tr on request_ritasi_tr.no_nota = cbbh_tr.NO_TRANSAKSI" &
            " Left Join Spbm_tr AS spbm on spbm.no_spbm = request_ritasi_tr.no_spbm" &
            ") AS A) AS B" &
            " left join(Select * From cbbh_detail_tr where cbbh_detail_tr.status <> 'BATAL') AS cbbh_detail_tr on cbbh_detail_tr.no_transaksi = b.no_transaksi" &
            " left join(Select * From cbbh_tr where cbbh_tr.status <> 'BATAL') AS cbbh_tr on cbbh_detail_tr.no_transaksi = cbbh_tr.no_transaksi" &
            " where cbbh_detail_tr.NO_SPBM Is Null" &
            " UNION ALL" &
            " select B.no_transaksi, 0 as 'nilai', 0 as 'turun',B.tglbr as 'tgl. jalan', b.tglkm as 'tgl. kembali muat', '0' as 'Premi', '0' AS 'pot. Hutang upah', '0' as 'pendapatan lain'" &
            " ,'0' AS potutang1" &
            " ,'0' AS potutang2" &
            " ,'0' AS potparkir1" &
            " ,'0' AS potparkir2" &
            " From (" &
            " Select A.* From (" &
            " select ROW_NUMBER()Over" &
            "               (Partition By request_ritasi_tr.no_spbm" &
            "               order by  CBBH_DETAIL_TR.no_transaksi)as code" &
            "               ,CBBH_DETAIL_TR.no_transaksi, improve_tr.rata_konsig" &
            "              ,CBBH_TR.tanggal_berangkat as 'tglbr'" &
            "              ,CBBH_TR.tanggal_kembali_dooring as 'tglkm' " &
            "              from cbbh_tr" &
            "              left join request_ritasi_tr on request_ritasi_tr.NO_NOTA = CBBH_TR.NO_TRANSAKSI" &
            "              left join cbbh_detail_tr on CBBH_DETAIL_TR.no_transaksi = cbbh_tr.no_transaksi" &
            "              left join improve_tr on request_ritasi_tr.no_spbm = improve_tr.no_spbm" &
            "              where CBBH_TR.status <> 'BATAL'" &
            "              ) AS A) as B" &
            " left join(" &
            "              Select  improve_tr.estimasi_tiba as tglkm,improve_tr.rata_konsig" &
            "              ,cbbh_detail_tr.berangkat as tglbr,cbbh_detail_tr.no_transaksi" &
            "             From improve_tr" &
            "            Left Join request_ritasi_tr on request_ritasi_tr.no_spbm = improve_tr.no_spbm" &
            "            left join cbbh_detail_tr on cbbh_detail_tr.no_transaksi = request_ritasi_tr.no_nota" &
            ") as C on C.no_transaksi = b.no_transaksi" &
            " WHERE c.rata_konsig = b.rata_konsig AND (b.no_transaksi IS NOT NULL OR b.no_transaksi <> '')" &
            ") AS CBBH On CBBH.""No_Transaksi"" = SURAT.""No. Transaksi""" &
            " Left Join" &
            " (SELECT ISI.NO_TRANSAKSI, '' AS NAMA_DRIVER, ISI.TANGGAL_BERANGKAT, ISI.TANGGAL_kembali" &
            " FROM" &
            " (SELECT  cbbh_tr.NO_TRANSAKSI as 'NO_TRANSAKSI', cbbh_tr.TANGGAL_BERANGKAT as 'TANGGAL_BERANGKAT', cbbh_tr.tanggal_kembali_dooring as 'tanggal_kembali'" &
            " FROM REQUEST_RITASI_tr AS A, CBBH_tr" &
            " WHERE A.no_nota = cbbh_tr.NO_TRANSAKSI" &
            " Group By cbbh_tr.NO_TRANSAKSI,req_ritasi_code,cbbh_tr.TANGGAL_BERANGKAT,cbbh_tr.tanggal_kembali_dooring)" &
            " As ISI" &
            " ) AS DRIVERS ON DRIVERS.NO_TRANSAKSI = CBBH.""No_Transaksi"""

        ' The premi and the four deduction columns in the outer select come from the CBBH join.
        ' Its first branch reads them from cbbh_detail_tr rows that are not BATAL, and its second
        ' supplies '0' literals in the same column order, as UNION ALL requires. Where no CBBH row
        ' matches, those columns are null. Doubled quotes in the VB literal emit a single double
        ' quote, which gives quoted identifiers such as "No. Transaksi".
        _dataAccess.FillDataSet(msg, _dataSet)
        ' Clone copies the column schema but no rows. The blank row added next therefore sits at
        ' index 0, ahead of every imported row, and is the one later tagged GAPH. When the query
        ' returns nothing, the grid shows only this row.
        table = _dataSet.Tables(0).Clone()
        table.Rows.Add()

        Dim allowance As Double = 0
        ' The "yyyy-MM-01" format pins the start to the first day of pn.PeriodStartDate's month, and the
        ' range ends at dtStart. isnull returns 0 when nothing matches, so CDbl never receives a
        ' null.
        msg = "Select isnull((Select sum(nominal) from tunjangan_pengaturan_tr where tunjangan_pengaturan_code like '%JPK%' and driver_code = '" & SqlValue(Dpkod.EditValue) &
            "' and tanggal between '" & Format(pn.PeriodStartDate, "yyyy-MM-01") &
            "' and '" & Format(dtStart.Value, "yyyy-MM-dd") &
            "'),0) as nnl"
        ' The sum is stored in the GAPH row's potutang1, so the potutang1 footer sum includes it.
        allowance = CDbl(_dataAccess.byob(msg))

        Dim voucherCount As Double = 0
        ' Counts the driver's vouchers created in the same window as the allowance query, from the
        ' first day of pn.PeriodStartDate's month to dtStart. Count(*) yields 0 rather than null
        ' when nothing matches, so CDbl gets a number.
        msg = "select Count(*) From CASH_REQUEST_VOUCHER_tr As Req Left Join VOUCHER_tr On VOUCHER_tr.vch_num_reff = Req.CRJ_NUM Where CRJ_DRIVER = '" & SqlValue(Dpkod.EditValue) &
            "' and VOUCHER_tr.vch_created_date between '" & Format(pn.PeriodStartDate, "yyyy-MM-01") &
            "' and '" & Format(dtStart.Value, "yyyy-MM-dd") &
            "'"
        voucherCount = CDbl(_dataAccess.byob(msg))

        Dim groupSummary As GridGroupSummaryItem
        ' ImportRow appends copies of the query rows after the GAPH row, keeping their values
        ' under the cloned schema.
        For Each row As DataRow In _dataSet.Tables(0).Rows
            table.ImportRow(row)
        Next

        ' Kode is hidden later, so the tag is not shown. It still keeps this row out of both
        ' branches of the double-click handler, which act only on C and K.
        table.Rows(0)("Kode") = "GAPH"
        table.Rows(0)("potutang1") = allowance
        table.Rows(0)("potparkir1") = voucherCount

        _reportGrid.DataSource = table
        pn.LoadGridLayout(GridView1, "PreviewGrid")

        ' Footer sum over every row, including GAPH. For example, an allowance of 500000 plus
        ' detail deductions of 100000 and 50000 shows 650,000, because n0 adds group separators
        ' and no decimals.
        GridView1.Columns("potutang1").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "potutang1", "{0:n0}")
        ' The query's select list has no nominal column, and Columns returns Nothing for an
        ' unknown field name, so the column is checked before a summary is added.
        If GridView1.Columns("nominal") IsNot Nothing Then
            GridView1.Columns("nominal").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "nominal", "{0:n0}")
        End If
        ' Cleared before adding, so repeated runs do not stack duplicate group summaries on the
        ' view.
        GridView1.GroupSummary.Clear()
        groupSummary = New GridGroupSummaryItem
        ' Custom summaries are produced by the CustomSummaryCalculate handler. This footer item
        ' has an empty field name, so the handler's Calculate step, which only accumulates for
        ' nmkom, adds nothing for it.
        GridView1.Columns("nmdrv").Summary.Add(DevExpress.Data.SummaryItemType.Custom, "", "{0:n0}")
        ' The group summary under nmkom shows premi minus nominal for each group, as computed in
        ' the handler.
        AddGroupSummary("nmkom", groupSummary, True)
        GridView1.Columns("Tanggal").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridView1.Columns("Kode").Visible = False
        GridView1.Columns("nmtoll").Visible = False
        ' Auto width is turned off so BestFitColumns can size each column to its content instead
        ' of squeezing all columns into the view width.
        GridView1.OptionsView.ColumnAutoWidth = False
        GridView1.BestFitColumns()
    End Sub

    ''' <summary>
    ''' Registers item as a custom group summary on key and shows it in the group footer under that
    ''' column. DisplayFormat is empty because the handler already returns the finished "Total ..."
    ''' string. The group footer font and alignment are set again on every call.
    ''' </summary>
    Public Sub AddGroupSummary(ByVal key As String, ByVal item As GridGroupSummaryItem, Optional ByVal enabled As Boolean = True)
        item.FieldName = key
        item.ShowInGroupColumnFooter = GridView1.Columns(key)
        item.SummaryType = DevExpress.Data.SummaryItemType.Custom
        item.DisplayFormat = ""
        GridView1.GroupSummary.Add(item)

        GridView1.Appearance.GroupFooter.Font = New Global.System.Drawing.Font("Tahoma", 8.0!, Global.System.Drawing.FontStyle.Bold)
        GridView1.Appearance.GroupFooter.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click

        ' Val reads only leading digits, so a value without them gives 0. In that case the report
        ' is refused with a message and focus goes back to the driver lookup.
        If Val(Dpkod.EditValue) = 0 Then
            MsgBox("Silahkan Pilih Driver terlebih dahulu", MsgBoxStyle.Information)
            Dpkod.Focus()
            Exit Sub
        Else
            SplashScreenManager.ShowForm(GetType(ProgressWaitForm))
            ' Finally closes the wait form even when BuildReport throws, and the exception still
            ' propagates to the caller.
            Try
                BuildReport()
                GridView1.Focus()
            Finally
                SplashScreenManager.CloseForm()
            End Try
        End If

    End Sub

    Private Sub ReportForm22_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Fills the driver lookup and defaults the range to pn.PeriodStartDate and
        ' pn.PeriodEndDate, so BuildReport has dates before the user changes anything.
        ConfigureCompanyLookUp(Dpkod, "select * from DRIVER_tr", "name")
        [from] = CStr(pn.RoleDatabases.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)("name"))
        to_ = Format(pn.PeriodStartDate, pn.SqlDateFormat)
        dtStart.Value = pn.PeriodStartDate
        dtSum.Value = pn.PeriodEndDate
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles Btnok.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared by both date pickers and the build button. Enter (character 13) is turned into Tab,
    ''' so focus moves to the next control in tab order.
    ''' </summary>
    Private Sub dtStart_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dtSum.KeyPress, dtStart.KeyPress, btnclose.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Runs pn.ShowGridMenu on the grid; the save-to-xls export is on the other menu item.
    ''' </summary>
    Private Sub ExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripMenuItem.Click
        pn.ShowGridMenu(GridView1, "Preview Grid Summary", Me)
    End Sub

    ''' <summary>
    ''' Works in three phases per group. Start resets nfrom and nto, Calculate adds each row's premi
    ''' and nominal for the nmkom item only, and Finalize returns "Total " followed by their
    ''' difference. Arithmetic binds tighter than &amp;, so premi values of 150000 and 200000 with
    ''' nominal at 0 give "Total 350000".
    ''' </summary>
    Private Sub CustomDrawGroupRowFooterCell(ByVal sender As System.Object, ByVal e As DevExpress.Data.CustomSummaryEventArgs) Handles GridView1.CustomSummaryCalculate
        ' The handler is attached only to GridView1, so the casts receive that view and its
        ' summary items.
        Dim view As GridView = TryCast(sender, GridView)
        Dim item As GridSummaryItem = TryCast(e.Item, GridSummaryItem)
        Select Case e.SummaryProcess
            Case CustomSummaryProcess.Start
                nfrom = 0
                nto = 0
            Case CustomSummaryProcess.Calculate
                If item.FieldName = "nmkom" Then
                    nfrom += Val(view.GetRowCellValue(e.RowHandle, "premi"))
                    nto += Val(view.GetRowCellValue(e.RowHandle, "nominal"))
                End If
            Case CustomSummaryProcess.Finalize
                e.TotalValue = "Total " & Val(nfrom) - Val(nto)
        End Select

    End Sub

    ''' <summary>
    ''' Opens a payment form chosen by the focused row's Kode (C or K) and its "Jenis Bayar" value
    ''' (Barang or Angkutan). Each of the four paths checks its own access key and, when allowed,
    ''' sets the payment type on pn (R for Barang, P for Angkutan) before showing the form. Any
    ''' other combination, including the GAPH row, does nothing.
    ''' </summary>
    Private Sub GridView1_DoubleClick(sender As Object, e As EventArgs) Handles GridView1.DoubleClick
        Dim cashcredit As Object = GridView1.GetFocusedRowCellValue("Kode")
        If cashcredit = "C" Then
            Dim jenis_bayar As Object = GridView1.GetFocusedRowCellValue("Jenis Bayar")
            If jenis_bayar = "Barang" Then
                ' The form opens only when pn.HasAccess returns True for the key; otherwise the
                ' double-click does nothing.
                If pn.HasAccess("CASH_BARANG") = True Then
                    pn.CashPaymentType = "R"
                    ' MdiParent is set before Show so the form opens inside SessionInfo. Activate
                    ' brings an instance that is already open to the front.
                    My.Forms.BaseLabelSet.MdiParent = My.Forms.SessionInfo
                    My.Forms.BaseLabelSet.Show()
                    My.Forms.BaseLabelSet.Activate()
                End If
            ElseIf jenis_bayar = "Angkutan" Then
                If pn.HasAccess("CASH_ANGKUTAN") = True Then
                    pn.CashPaymentType = "P"
                    My.Forms.AltLabelSet.MdiParent = My.Forms.SessionInfo
                    My.Forms.AltLabelSet.Show()
                    My.Forms.AltLabelSet.Activate()
                End If
            End If
        ElseIf cashcredit = "K" Then
            Dim jenis_bayar As Object = GridView1.GetFocusedRowCellValue("Jenis Bayar")
            If jenis_bayar = "Barang" Then
                If pn.HasAccess("KREDIT_BARANG") = True Then
                    pn.CreditPaymentType = "R"
                    My.Forms.cisj.MdiParent = My.Forms.SessionInfo
                    My.Forms.cisj.Show()
                    My.Forms.cisj.Activate()
                End If
            ElseIf jenis_bayar = "Angkutan" Then
                If pn.HasAccess("KREDIT_ANGKUTAN") = True Then
                    pn.CreditPaymentType = "P"
                    My.Forms.cisf.MdiParent = My.Forms.SessionInfo
                    My.Forms.cisf.Show()
                    My.Forms.cisf.Activate()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Despite the Word name and the "Lihat Preview" caption, this writes an xls file. ".xls" is
    ''' appended unless the chosen name already ends with it. Cancelling writes nothing.
    ''' </summary>
    Private Sub WordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WordToolStripMenuItem.Click
        Dim sf As SaveFileDialog = New SaveFileDialog()
        If sf.ShowDialog() = DialogResult.OK Then
            ' EndsWith ignores case, so a name like report.XLS is kept as typed rather than
            ' becoming report.XLS.xls.
            GridView1.ExportToXls(If(sf.FileName.EndsWith(".xls", StringComparison.OrdinalIgnoreCase), sf.FileName, sf.FileName & ".xls"))
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this button opens a print preview of the grid control rather than
    ''' rerunning the query, so the preview shows the data last bound by BuildReport.
    ''' </summary>
    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        Print_Preview(_reportGrid, _reportGrid.LookAndFeel)
    End Sub

    ''' <summary>
    ''' Wraps component in a new printing system on each call, set to landscape A4 with zero
    ''' margins, with a single header line made of pn.ReportCompName and the lookup's display text.
    ''' Passing Nothing as the footer area leaves the page footer empty, and the preview window uses
    ''' lnf as its look and feel.
    ''' </summary>
    Sub Print_Preview(ByVal component As DevExpress.XtraPrinting.IPrintable, ByVal lnf As DevExpress.LookAndFeel.UserLookAndFeel)
        Dim phfa As PageHeaderArea = New PageHeaderArea()
        phfa.Content.AddRange(New String() {pn.ReportCompName & " Name Driver : " & Dpkod.Text})

        Dim compositeLink1 As PrintableComponentLink = New PrintableComponentLink() With {.PrintingSystemBase = New PrintingSystem(), .Component = component, .Landscape = True, .PaperKind = System.Drawing.Printing.PaperKind.A4, .Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)}
        compositeLink1.PageHeaderFooter = New PageHeaderFooter(phfa, Nothing)
        compositeLink1.ShowRibbonPreview(lnf)
    End Sub
End Class

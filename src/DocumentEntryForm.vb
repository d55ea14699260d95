' Loads one record into an edit form, lets the user change its detail lines in a grid, and writes
' everything back through stored procedures. On load the mode switch fills the id labels and
' lookup sources. ShowRecordDetails then fills the header boxes from SummaryHintLabel,
' BuildCalculatedRows rebuilds DT1 from RecordIdLabel, and optional AppConfig.bwcr and
' AppConfig.bwco values overwrite row fields. After the first user edit sets lkf1, each
' CellValueChanged recomputes the focused row and reruns the header sums through
' RecalculateLowerTotals and RecalculateUpperTotals. BtSave_Click sends every grid row through
' SaveDetailRow before SaveDocument writes the header, while AttachFile, UploadAttachment and
' ViewReport handle one proof file per record and kind in tbbukti.
Imports System.IO

''' <summary>
''' Edit form for one record, shared by three modes chosen by AppConfig.DocumentEntryMode: FORM REIMBURSE, FORM
''' BARANG MASUK and FORM BARANG KELUAR. The mode decides where the ids come from, which lookup
''' tables load, which list refreshes after saving and which layout name is used.
''' </summary>
Public Class DocumentEntryForm

    Dim DS As New DataSet
    Dim BC As New DataAccess
    ''' <summary>
    ''' Shared by every query method here. Each one overwrites it right before its own FillDataSet,
    ''' ExecuteScalar or ExecuteNonQuery call, so after a call it only reflects the last query
    ''' built.
    ''' </summary>
    Dim TheSQL As String
    ''' <summary>
    ''' Set when NumericBox_KeyPress lets a dot through, and cleared whenever the box text no longer
    ''' holds a dot. One flag serves both text boxes that share that handler.
    ''' </summary>
    Dim DotEntered As Boolean = False
    Dim ExtraDataSet As New DataSet
    ''' <summary>
    ''' Path, extension and file name of the file picked in AttachFile. UploadAttachment reads all
    ''' three, so it must only run after AttachFile has set them for the current pick.
    ''' </summary>
    Dim file_bukti As String
    Dim ext_bukti As String
    Dim nmubh_bukti As String

    ''' <summary>
    ''' Reused by ShowRecordDetails, which clears its rows before each fill so a second call does
    ''' not stack a new result under the old one.
    ''' </summary>
    Dim ds3 As New DataSet
    ''' <summary>
    ''' The grid's backing table. BuildDetailTable replaces it with a fresh instance, and
    ''' Dgb_View_CellValueChanged edits its rows through Dgb_View.GetFocusedDataRow.
    ''' </summary>
    Dim DT1 As DataTable
    Dim Ltot1 As Double = 0
    Dim Ltot2 As Double = 0
    Dim Ltot3 As Double = 0
    Dim Ltot4 As Double = 0
    ''' <summary>
    ''' Starts False and is set True only in Dgb_View_CellValueChanging, never back to False in this
    ''' form. Until the user first edits a cell, Dgb_View_CellValueChanged returns at once.
    ''' </summary>
    Dim lkf1 As Boolean = False

    ''' <summary>
    ''' Binds ProductLookupEdit to all of tbsid, ordered by Csid, storing Kode and showing Nama. The
    ''' result also needs a Jenis column, both for the width line and because
    ''' ProductLookupEdit_EditValueChanged copies Jenis into Colv5. BuildCalculatedRows takes Nama
    ''' from its first row as the default Colv5.
    ''' </summary>
    Public Sub LoadProductLookup()
        Dim dt As New DataSet
        TheSQL = "select * from tbsid order by Csid asc"
        BC.FillDataSet(TheSQL, dt)

        ProductLookupEdit.DataSource = dt.Tables(0)
        ProductLookupEdit.ValueMember = "Kode"
        ProductLookupEdit.DisplayMember = "Nama"
        ' PopulateViewColumns builds the popup's columns from the new data source so the next line
        ' can find Jenis among them. If the result has no Jenis column, that lookup gives Nothing
        ' and setting Width throws.
        ProductLookupEdit.PopulateViewColumns()
        ProductLookupEdit.View.Columns("Jenis").Width = 200
    End Sub

    ''' <summary>
    ''' Binds OwnerLookupEdit to tbhead ordered by Chead, storing Nama and showing Uraian.
    ''' BuildCalculatedRows takes Nama from the first row as the default Colv6, and
    ''' OwnerLookupEdit_EditValueChanged copies the Kode column of the picked row into Colv6.
    ''' </summary>
    Public Sub LoadOwnerLookup()
        Dim dt As New DataSet
        TheSQL = "select * from tbhead order by Chead asc"
        BC.FillDataSet(TheSQL, dt)

        OwnerLookupEdit.DataSource = dt.Tables(0)
        OwnerLookupEdit.ValueMember = "Nama"
        OwnerLookupEdit.DisplayMember = "Uraian"
        OwnerLookupEdit.PopulateViewColumns()
        OwnerLookupEdit.View.Columns("Nama").Width = 200
    End Sub

    ''' <summary>
    ''' The FORM BARANG MASUK counterpart of LoadProductLookup, bound to tbVia ordered by Cvia with
    ''' Uraian stored and Nama shown. The same readers apply: a Nama column for the default Colv5
    ''' and a Jenis column for ProductLookupEdit_EditValueChanged.
    ''' </summary>
    Public Sub LoadProductLookupByCategory()
        Dim dt As New DataSet
        TheSQL = "select * from tbVia order by Cvia asc"
        BC.FillDataSet(TheSQL, dt)

        ProductLookupEdit.DataSource = dt.Tables(0)
        ProductLookupEdit.ValueMember = "Uraian"
        ProductLookupEdit.DisplayMember = "Nama"
        ProductLookupEdit.PopulateViewColumns()
        ProductLookupEdit.View.Columns("Kode").Width = 200
    End Sub

    ''' <summary>
    ''' The FORM BARANG MASUK counterpart of LoadOwnerLookup, bound to tbMBid ordered by Cmbid with
    ''' Jenis stored and Uraian shown. BuildCalculatedRows still reads Nama from its first row
    ''' whenever a loaded line has an empty Colv6.
    ''' </summary>
    Public Sub LoadOwnerLookupByCategory()
        Dim dt As New DataSet
        TheSQL = "select * from tbMBid order by Cmbid asc"
        BC.FillDataSet(TheSQL, dt)

        OwnerLookupEdit.DataSource = dt.Tables(0)
        OwnerLookupEdit.ValueMember = "Jenis"
        OwnerLookupEdit.DisplayMember = "Uraian"
        OwnerLookupEdit.PopulateViewColumns()
        OwnerLookupEdit.View.Columns("Kode").Width = 200
    End Sub

    ''' <summary>
    ''' Replaces DT1 with a new table holding one blank row, binds it to DGBon, then sets alignment
    ''' and visibility on the grid columns. BuildCalculatedRows relies on that single blank row: it
    ''' writes each loaded line into the last row and then appends another, so the table always ends
    ''' with one blank row.
    ''' </summary>
    Public Sub BuildDetailTable()
        DT1 = New DataTable
        ' Every column gets a default, so rows made by Rows.Add() start with 0, "" or False
        ' instead of DBNull. Only the date columns Colx1, Tgl and Colc1 start as DBNull, and Cole1
        ' is the one number that starts at 1.
        DT1.Columns.Add("Cols1", GetType(Integer)).DefaultValue = 0
        DT1.Columns.Add("Colp1", GetType(Integer)).DefaultValue = 0
        DT1.Columns.Add("Coln1", GetType(String)).DefaultValue = ""
        DT1.Columns.Add("Cole1", GetType(Double)).DefaultValue = 1
        DT1.Columns.Add("Colz1", GetType(String)).DefaultValue = ""
        DT1.Columns.Add("Colw3", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Colu3", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Colw1", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Col12", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Cola2", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Colab", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Colc2", GetType(String)).DefaultValue = ""
        DT1.Columns.Add("Colt1", GetType(String)).DefaultValue = ""
        DT1.Columns.Add("Colw4", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Colx1", GetType(Date)).DefaultValue = DBNull.Value
        DT1.Columns.Add("Ck_reimbhead", GetType(String)).DefaultValue = ""
        DT1.Columns.Add("Tgl", GetType(Date)).DefaultValue = DBNull.Value
        DT1.Columns.Add("Colu4", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Col1_bt", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Colv4", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Colv3", GetType(String)).DefaultValue = ""
        DT1.Columns.Add("Colu2", GetType(String)).DefaultValue = ""
        DT1.Columns.Add("Colu5", GetType(String)).DefaultValue = ""
        DT1.Columns.Add("Colz2", GetType(String)).DefaultValue = ""
        DT1.Columns.Add("Coly1", GetType(String)).DefaultValue = ""
        DT1.Columns.Add("Colx4", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Colw2", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Colx2", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Coly4", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Colx3", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Colv1", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Colz3", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Col2_bt", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Colc1", GetType(Date)).DefaultValue = DBNull.Value
        DT1.Columns.Add("Colz4", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Colu6", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Cole3", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Colv2", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Coly2", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Colj1", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Colg2", GetType(Boolean)).DefaultValue = False
        DT1.Columns.Add("Colw5", GetType(Boolean)).DefaultValue = False
        DT1.Columns.Add("Colv5", GetType(String)).DefaultValue = ""
        DT1.Columns.Add("Colv6", GetType(String)).DefaultValue = ""
        DT1.Columns.Add("Colu1", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Coly3", GetType(Double)).DefaultValue = 0
        DT1.Columns.Add("Colg1", GetType(Double)).DefaultValue = 0
        ' A blank row has Coln1 "" and Colu3 0, so RecalculateLowerTotals, RecalculateUpperTotals
        ' and ComputeTotals all skip it, though loops over Dgb_View.RowCount still visit it.
        DT1.Rows.Add()
        DGBon.DataSource = DT1

        ' With auto width off, each column keeps its own width and the grid scrolls sideways
        ' instead of squeezing the columns into the view. A layout loaded later by
        ' AppConfig.LoadGridLayout can still change them.
        Dgb_View.OptionsView.ColumnAutoWidth = False
        ' Cols1 carries the detail id copied from IdDetail and is sent back as @ad44, and Colv6
        ' receives the owner lookup value. Both stay in DT1 and are saved even though hidden.
        Dgb_View.Columns("Cols1").Visible = False
        Dgb_View.Columns("Colv6").Visible = False
        Dgb_View.Columns("Cole1").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Dgb_View.Columns("Colw3").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Dgb_View.Columns("Colu3").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Dgb_View.Columns("Colw4").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Dgb_View.Columns("Colx3").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Dgb_View.Columns("Colv4").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Dgb_View.Columns("Colz3").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Dgb_View.Columns("Colv1").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Dgb_View.Columns("Colz4").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Dgb_View.Columns("Colg1").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Dgb_View.Columns("Colx2").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Dgb_View.Columns("Coly2").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Dgb_View.Columns("Colz1").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Dgb_View.Columns("Coly3").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Dgb_View.FocusedRowHandle = 1
    End Sub

    ''' <summary>
    ''' Fills the header boxes from the first row of sp_vtrheader, called with the number in
    ''' SummaryHintLabel. The procedure must return at least one row, or Rows(0) throws. Only Tgl is
    ''' checked for DBNull; CStr on DBNull in any other column throws InvalidCastException, which
    ''' nothing here catches.
    ''' </summary>
    Public Sub ShowRecordDetails()
        ds3.Clear()
        ' Val reads the leading number from the label text and CStr writes it back. So " 0042"
        ' becomes "42", and text without a leading number becomes "0". The number then goes to the
        ' procedure inside single quotes.
        TheSQL = "exec sp_vtrheader '" & CStr(Val(SummaryHintLabel.Text)) & "'"
        BC.FillDataSet(TheSQL, ds3)

        HeaderNameTextBox.Text = CStr(ds3.Tables(0).Rows(0).Item("Nama"))
        TrNoTextBox.Text = CStr(ds3.Tables(0).Rows(0).Item("NoTr"))
        ' IIf evaluates both branches before choosing, which does no harm here because both only
        ' read the same cell.
        DocumentDateEdit.EditValue = IIf(IsDBNull(ds3.Tables(0).Rows(0).Item("Tgl")), DBNull.Value, ds3.Tables(0).Rows(0).Item("Tgl"))
        AdvanceNoTextBox.Text = CStr(ds3.Tables(0).Rows(0).Item("Colj1"))
        DetailNoteTextBox.Text = CStr(ds3.Tables(0).Rows(0).Item("Ket"))
        PaymentAmountTextBox.Text = CStr(ds3.Tables(0).Rows(0).Item("TotalBayar"))
        PaymentExtraTextBox.Text = CStr(ds3.Tables(0).Rows(0).Item("PphBayar"))
        PaymentSubtotalTextBox.Text = CStr(ds3.Tables(0).Rows(0).Item("SubBayar"))
        PaymentTaxTextBox.Text = CStr(ds3.Tables(0).Rows(0).Item("PpnBayar"))
        PaymentPaidTextBox.Text = CStr(ds3.Tables(0).Rows(0).Item("DibayarBayar"))
        PaymentTotalTextBox.Text = CStr(ds3.Tables(0).Rows(0).Item("Colab"))
        PaymentBalanceTextBox.Text = CStr(ds3.Tables(0).Rows(0).Item("SisaBayar"))
        ExpenseNoteTextBox.Text = CStr(ds3.Tables(0).Rows(0).Item("Colw5"))
        ExpenseAmountTextBox.Text = CStr(ds3.Tables(0).Rows(0).Item("TotalBeban"))
        ExpenseExtraTextBox.Text = CStr(ds3.Tables(0).Rows(0).Item("PphBeban"))
        ExpenseSubtotalTextBox.Text = CStr(ds3.Tables(0).Rows(0).Item("SubBeban"))
        ExpenseTaxTextBox.Text = CStr(ds3.Tables(0).Rows(0).Item("PpnBeban"))
        ExpensePaidTextBox.Text = CStr(ds3.Tables(0).Rows(0).Item("DibayarBeban"))
        ExpenseTotalTextBox.Text = CStr(ds3.Tables(0).Rows(0).Item("GrandBeban"))
        ExpenseBalanceTextBox.Text = CStr(ds3.Tables(0).Rows(0).Item("SisaBeban"))
    End Sub

    ''' <summary>
    ''' Loads the lines of the record in RecordIdLabel from btha_vtransl into a rebuilt DT1. It also
    ''' sets the Colw5 and Colg2 flags that later pick branches in the two total methods and in
    ''' Dgb_View_CellValueChanged. It reads the lookup data sources, so the mode switch in
    ''' DocumentEntryForm_Load must have bound them first. With no mode both stay Nothing, and a
    ''' line with empty Colv5 or Colv6 then throws.
    ''' </summary>
    Public Sub BuildCalculatedRows()
        Dim detailData As New DataSet
        ' The id goes in as a bare number here, unlike the quoted value sent to sp_vtrheader.
        TheSQL = "exec btha_vtransl " & CStr(Val(RecordIdLabel.Text))
        BC.FillDataSet(TheSQL, detailData)
        Dim productTable As DataTable = CType(ProductLookupEdit.DataSource, DataTable)
        Dim ownerTable As DataTable = CType(OwnerLookupEdit.DataSource, DataTable)

        ' Runs before the loop, so any rows from an earlier load are dropped and the loop starts
        ' on the single blank row.
        BuildDetailTable()
        For a As Integer = 0 To detailData.Tables(0).Rows.Count - 1
            ' Each loaded line fills the trailing blank row. IdDetail goes to Cols1, Kurs to Colp1
            ' and NoBukti to Coln1, and the rest copy same-named columns. With three loaded lines,
            ' DT1 ends with four rows, the last one blank.
            DT1.Rows(DT1.Rows.Count - 1).Item("Colp1") = detailData.Tables(0).Rows(a).Item("Kurs")
            DT1.Rows(DT1.Rows.Count - 1).Item("Cols1") = detailData.Tables(0).Rows(a).Item("IdDetail")
            DT1.Rows(DT1.Rows.Count - 1).Item("Coln1") = detailData.Tables(0).Rows(a).Item("NoBukti")
            DT1.Rows(DT1.Rows.Count - 1).Item("Cole1") = detailData.Tables(0).Rows(a).Item("Cole1")
            DT1.Rows(DT1.Rows.Count - 1).Item("Tgl") = detailData.Tables(0).Rows(a).Item("Tgl")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colw3") = detailData.Tables(0).Rows(a).Item("Colw3")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colu3") = detailData.Tables(0).Rows(a).Item("Colu3")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colw4") = detailData.Tables(0).Rows(a).Item("Colw4")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colw1") = detailData.Tables(0).Rows(a).Item("Colw1")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colu4") = detailData.Tables(0).Rows(a).Item("Colu4")
            DT1.Rows(DT1.Rows.Count - 1).Item("Col12") = detailData.Tables(0).Rows(a).Item("Col12")
            DT1.Rows(DT1.Rows.Count - 1).Item("Cola2") = detailData.Tables(0).Rows(a).Item("Cola2")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colz1") = detailData.Tables(0).Rows(a).Item("Colz1")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colt1") = detailData.Tables(0).Rows(a).Item("Colt1")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colx1") = detailData.Tables(0).Rows(a).Item("Colx1")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colc2") = detailData.Tables(0).Rows(a).Item("Colc2")
            DT1.Rows(DT1.Rows.Count - 1).Item("Tgl") = detailData.Tables(0).Rows(a).Item("Tgl")
            DT1.Rows(DT1.Rows.Count - 1).Item("Ck_reimbhead") = detailData.Tables(0).Rows(a).Item("Ck_reimbhead")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colx4") = detailData.Tables(0).Rows(a).Item("Colx4")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colz2") = detailData.Tables(0).Rows(a).Item("Colz2")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colv3") = detailData.Tables(0).Rows(a).Item("Colv3")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colv4") = detailData.Tables(0).Rows(a).Item("Colv4")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colu5") = detailData.Tables(0).Rows(a).Item("Colu5")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colu6") = detailData.Tables(0).Rows(a).Item("Colu6")
            DT1.Rows(DT1.Rows.Count - 1).Item("Coly1") = detailData.Tables(0).Rows(a).Item("Coly1")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colv2") = detailData.Tables(0).Rows(a).Item("Colv2")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colw2") = detailData.Tables(0).Rows(a).Item("Colw2")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colx2") = detailData.Tables(0).Rows(a).Item("Colx2")
            DT1.Rows(DT1.Rows.Count - 1).Item("Coly4") = detailData.Tables(0).Rows(a).Item("Coly4")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colx3") = detailData.Tables(0).Rows(a).Item("Colx3")
            DT1.Rows(DT1.Rows.Count - 1).Item("Coly3") = detailData.Tables(0).Rows(a).Item("Coly3")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colz3") = detailData.Tables(0).Rows(a).Item("Colz3")
            DT1.Rows(DT1.Rows.Count - 1).Item("Col2_bt") = detailData.Tables(0).Rows(a).Item("Col2_bt")
            DT1.Rows(DT1.Rows.Count - 1).Item("Cole3") = detailData.Tables(0).Rows(a).Item("Cole3")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colz4") = detailData.Tables(0).Rows(a).Item("Colz4")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colg1") = detailData.Tables(0).Rows(a).Item("Colg1")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colv1") = detailData.Tables(0).Rows(a).Item("Colv1")
            DT1.Rows(DT1.Rows.Count - 1).Item("Coly4") = detailData.Tables(0).Rows(a).Item("Coly4")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colx4") = detailData.Tables(0).Rows(a).Item("Colx4")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colj1") = detailData.Tables(0).Rows(a).Item("Colj1")
            DT1.Rows(DT1.Rows.Count - 1).Item("Coly2") = detailData.Tables(0).Rows(a).Item("Coly2")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colc2") = detailData.Tables(0).Rows(a).Item("Colc2")
            DT1.Rows(DT1.Rows.Count - 1).Item("Colv5") = detailData.Tables(0).Rows(a).Item("Colv5")

            ' An empty Colv5 falls back to the Nama of the first product lookup row, and an empty
            ' Colv6 below falls back to the Nama of the first owner lookup row. Those tables then
            ' need at least one row.
            If DT1.Rows(DT1.Rows.Count - 1).Item("Colv5") = "" Then
                DT1.Rows(DT1.Rows.Count - 1).Item("Colv5") = productTable.Rows(0).Item("Nama")
            End If

            DT1.Rows(DT1.Rows.Count - 1).Item("Colv6") = detailData.Tables(0).Rows(a).Item("Colv6")

            If DT1.Rows(DT1.Rows.Count - 1).Item("Colv6") = "" Then
                DT1.Rows(DT1.Rows.Count - 1).Item("Colv6") = ownerTable.Rows(0).Item("Nama")
            End If

            ' The flags compare the loaded values: Colc2 5 against Colv2 3 sets Colw5 True, and
            ' equal values set it False. Colg2 below follows the same rule with Coly2 against
            ' Colw2. RecalculateUpperTotals reads Colw5, and RecalculateLowerTotals reads Colg2.
            If detailData.Tables(0).Rows(a).Item("Colc2") > detailData.Tables(0).Rows(a).Item("Colv2") Then
                DT1.Rows(DT1.Rows.Count - 1).Item("Colw5") = True
            Else
                DT1.Rows(DT1.Rows.Count - 1).Item("Colw5") = False
            End If

            If detailData.Tables(0).Rows(a).Item("Coly2") > detailData.Tables(0).Rows(a).Item("Colw2") Then
                DT1.Rows(DT1.Rows.Count - 1).Item("Colg2") = True
            Else
                DT1.Rows(DT1.Rows.Count - 1).Item("Colg2") = False
            End If

            ' Appends the blank row that the next pass fills, or that stays blank after the last
            ' line.
            DT1.Rows.Add()
        Next
        DGBon.DataSource = DT1
    End Sub

    ''' <summary>
    ''' Sends grid row i, with the record id, to btSaverevh as one call. Text cells go in trimmed
    ''' through CStr, numeric cells through Val, and the three date cells as DBNull when missing.
    ''' Val on a text value reads only its leading number in invariant form, so "12,5" gives 12.
    ''' </summary>
    Public Sub SaveDetailRow(ByVal i As Integer)
        BC.SetCommand("btSaverevh", CommandKind.StoredProcedure)
        BC.AddParameter("@aidh", SqlColumnType.int, Val(RecordIdLabel.Text), ParamDirection.Input, True)
        BC.AddParameter("@ad2", SqlColumnType.varchar, Trim(CStr(Dgb_View.GetRowCellValue(i, "Coln1"))), ParamDirection.Input, True)
        BC.AddParameter("@ad3", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Cole1")), ParamDirection.Input, True)
        BC.AddParameter("@ad4", SqlColumnType.varchar, Trim(CStr(Dgb_View.GetRowCellValue(i, "Colz1"))), ParamDirection.Input, True)
        BC.AddParameter("@ad5", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Colv2")), ParamDirection.Input, True)
        BC.AddParameter("@ad6", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Colu3")), ParamDirection.Input, True)
        BC.AddParameter("@ad7", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Cole1")), ParamDirection.Input, True)
        BC.AddParameter("@ad8", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Colz3")), ParamDirection.Input, True)
        BC.AddParameter("@ad9", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Colu4")), ParamDirection.Input, True)
        BC.AddParameter("@ad10", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Colz3")), ParamDirection.Input, True)
        BC.AddParameter("@ad11", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Cola2")), ParamDirection.Input, True)
        BC.AddParameter("@ad12", SqlColumnType.varchar, Trim(CStr(Dgb_View.GetRowCellValue(i, "Colc2"))), ParamDirection.Input, True)
        BC.AddParameter("@ad13", SqlColumnType.varchar, Trim(CStr(Dgb_View.GetRowCellValue(i, "Colt1"))), ParamDirection.Input, True)
        ' GetRowCellValue returns DBNull for an empty cell of a valid row, and that passes through
        ' as is. The Nothing test only turns a missing value into DBNull.
        BC.AddParameter("@ad14", SqlColumnType.DateTime, IIf(Dgb_View.GetRowCellValue(i, "Colx1") Is Nothing, DBNull.Value, Dgb_View.GetRowCellValue(i, "Colx1")), ParamDirection.Input, True)
        BC.AddParameter("@ad15", SqlColumnType.varchar, Trim(CStr(Dgb_View.GetRowCellValue(i, "Ck_reimbhead"))), ParamDirection.Input, True)
        BC.AddParameter("@ad16", SqlColumnType.DateTime, IIf(Dgb_View.GetRowCellValue(i, "Tgl") Is Nothing, DBNull.Value, Dgb_View.GetRowCellValue(i, "Tgl")), ParamDirection.Input, True)
        BC.AddParameter("@ad17", SqlColumnType.varchar, Trim(CStr(Dgb_View.GetRowCellValue(i, "Colu4"))), ParamDirection.Input, True)
        BC.AddParameter("@ad18", SqlColumnType.varchar, Trim(CStr(Dgb_View.GetRowCellValue(i, "Colv3"))), ParamDirection.Input, True)
        BC.AddParameter("@ad19", SqlColumnType.varchar, Trim(CStr(Dgb_View.GetRowCellValue(i, "Colz2"))), ParamDirection.Input, True)
        BC.AddParameter("@ad20", SqlColumnType.varchar, Trim(CStr(Dgb_View.GetRowCellValue(i, "Colu5"))), ParamDirection.Input, True)
        BC.AddParameter("@ad21", SqlColumnType.varchar, Trim(CStr(Dgb_View.GetRowCellValue(i, "Colu6"))), ParamDirection.Input, True)
        BC.AddParameter("@ad22", SqlColumnType.varchar, Trim(CStr(Dgb_View.GetRowCellValue(i, "Coly1"))), ParamDirection.Input, True)
        BC.AddParameter("@ad23", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Colv3")), ParamDirection.Input, True)
        BC.AddParameter("@ad24", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Colw2")), ParamDirection.Input, True)
        BC.AddParameter("@ad25", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Colv2")), ParamDirection.Input, True)
        BC.AddParameter("@ad26", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Colx2")), ParamDirection.Input, True)
        BC.AddParameter("@ad27", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Colx2")), ParamDirection.Input, True)
        BC.AddParameter("@ad28", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Coly3")), ParamDirection.Input, True)
        BC.AddParameter("@ad29", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Colz3")), ParamDirection.Input, True)
        BC.AddParameter("@ad30", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Colv1")), ParamDirection.Input, True)
        BC.AddParameter("@ad31", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Colz3")), ParamDirection.Input, True)
        BC.AddParameter("@ad32", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Colv1")), ParamDirection.Input, True)
        BC.AddParameter("@ad33", SqlColumnType.DateTime, IIf(Dgb_View.GetRowCellValue(i, "Colc1") Is Nothing, DBNull.Value, Dgb_View.GetRowCellValue(i, "Colc1")), ParamDirection.Input, True)
        BC.AddParameter("@ad34", SqlColumnType.int, Val(Dgb_View.GetRowCellValue(i, "Col2_bt")), ParamDirection.Input, True)
        BC.AddParameter("@ad35", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Cole3")), ParamDirection.Input, True)
        BC.AddParameter("@ad36", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Colv1")), ParamDirection.Input, True)
        BC.AddParameter("@ad37", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Colz3")), ParamDirection.Input, True)
        BC.AddParameter("@ad38", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Colx3")), ParamDirection.Input, True)
        BC.AddParameter("@ad39", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Colg1")), ParamDirection.Input, True)
        BC.AddParameter("@ad40", SqlColumnType.varchar, Trim(CStr(Dgb_View.GetRowCellValue(i, "Colv5"))), ParamDirection.Input, True)
        BC.AddParameter("@ad41", SqlColumnType.varchar, Trim(CStr(Dgb_View.GetRowCellValue(i, "Colv6"))), ParamDirection.Input, True)
        BC.AddParameter("@ad42", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Coly2")), ParamDirection.Input, True)
        BC.AddParameter("@ad43", SqlColumnType.float, Val(Dgb_View.GetRowCellValue(i, "Colc2")), ParamDirection.Input, True)
        ' Cols1 holds the detail id loaded from IdDetail. Rows the user started in the grid keep
        ' its default of 0.
        BC.AddParameter("@ad44", SqlColumnType.int, Val(Dgb_View.GetRowCellValue(i, "Cols1")), ParamDirection.Input, True)
        ' BtSave_Click calls this once per grid row, so each row is a separate call.
        BC.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Sets the payment subtotal from PaymentAmountTextBox plus PaymentExtraTextBox, less Colg1
    ''' when the row's Colg2 is True, then the total and the balance. Each row with a non-empty
    ''' Coln1 overwrites the subtotal, so the last such row decides it; with none, the subtotal
    ''' keeps its previous text. Example: amount 1000, extra 50 and a last row with Colg2 True and
    ''' Colg1 100 give a subtotal of 950, and tax 100 then gives a total of 1050 in
    ''' AppConfig.TotalFormat.
    ''' </summary>
    Public Sub RecalculateLowerTotals()
        For i As Integer = 0 To Dgb_View.RowCount - 1
            If Dgb_View.GetRowCellValue(i, "Coln1") <> "" Then
                If Dgb_View.GetRowCellValue(i, "Colg2") = True Then
                    ' Format to "0.00" and CDbl round the difference to two places before the
                    ' extra is added, so 1000 minus 33.333 becomes 966.67.
                    PaymentSubtotalTextBox.Text = CStr(CDbl(Format(Val(PaymentAmountTextBox.Text) - Val(Dgb_View.GetRowCellValue(i, "Colg1")), "0.00")) + Val(PaymentExtraTextBox.Text))
                Else
                    PaymentSubtotalTextBox.Text = CStr(Val(PaymentAmountTextBox.Text) + Val(PaymentExtraTextBox.Text))
                End If
            End If
        Next
        ' The total is written formatted, while the subtotal stays as CStr of a Double. So a
        ' subtotal of 950 shows as "950", but the total shows in whatever form
        ' AppConfig.TotalFormat gives.
        PaymentTotalTextBox.Text = Format(Val(PaymentSubtotalTextBox.Text) + Val(PaymentTaxTextBox.Text), AppConfig.TotalFormat)
        ' Val stops at the first character it cannot read, so this balance holds only while the
        ' AppConfig.TotalFormat format writes no group separators.
        PaymentBalanceTextBox.Text = CStr(Val(PaymentTotalTextBox.Text) - Val(PaymentPaidTextBox.Text))
    End Sub

    ''' <summary>
    ''' Mirrors RecalculateLowerTotals for the expense boxes, keyed on Colw5 and subtracting Colv1.
    ''' The last row with a non-empty Coln1 again decides the subtotal: amount 800, extra 20 and a
    ''' last row with Colw5 False give 820.
    ''' </summary>
    Public Sub RecalculateUpperTotals()
        For i As Integer = 0 To Dgb_View.RowCount - 1
            If Dgb_View.GetRowCellValue(i, "Coln1") <> "" Then
                If Dgb_View.GetRowCellValue(i, "Colw5") = True Then
                    ExpenseSubtotalTextBox.Text = CStr(CDbl(Format(Val(ExpenseAmountTextBox.Text) - Val(Dgb_View.GetRowCellValue(i, "Colv1")), "0.00")) + Val(ExpenseExtraTextBox.Text))
                Else
                    ExpenseSubtotalTextBox.Text = CStr(Val(ExpenseAmountTextBox.Text) + Val(ExpenseExtraTextBox.Text))
                End If
            End If
        Next
        ExpenseTotalTextBox.Text = Format(Val(ExpenseSubtotalTextBox.Text) + Val(ExpenseTaxTextBox.Text), AppConfig.TotalFormat)
        ' Written with CStr and no format, so a total of "1000.50" less 50 paid shows with no
        ' fixed decimals, as 950.5 rather than 950.50.
        ExpenseBalanceTextBox.Text = CStr(Val(ExpenseTotalTextBox.Text) - Val(ExpensePaidTextBox.Text))
    End Sub

    ''' <summary>
    ''' Sums only rows with Colu3 above 0: Ltot1 over Cole3, Ltot2 over Coly4, Ltot3 over Coly2,
    ''' Ltot4 over Colv1. With no qualifying row all four stay 0. SaveDocument calls this first so
    ''' the header gets current values.
    ''' </summary>
    Public Sub ComputeTotals()
        ' Reset before summing, so repeated calls (one per save) do not add onto the previous
        ' save's totals.
        Ltot1 = 0
        Ltot3 = 0
        Ltot4 = 0
        Ltot2 = 0

        For i As Integer = 0 To Dgb_View.RowCount - 1
            ' Read through Val, so a blank row with Colu3 0, or a row with negative Colu3, adds
            ' nothing.
            If Val(Dgb_View.GetRowCellValue(i, "Colu3")) > 0 Then
                Ltot1 += Val(Dgb_View.GetRowCellValue(i, "Cole3"))
                Ltot2 += Val(Dgb_View.GetRowCellValue(i, "Coly4"))
                Ltot3 += Val(Dgb_View.GetRowCellValue(i, "Coly2"))
                Ltot4 += Val(Dgb_View.GetRowCellValue(i, "Colv1"))
            End If
        Next
    End Sub

    Public Sub SaveDocument()
        ComputeTotals()

        BC.SetCommand("backHADD", CommandKind.StoredProcedure)
        BC.AddParameter("@aidh", SqlColumnType.int, Val(RecordIdLabel.Text), ParamDirection.Input, True)
        BC.AddParameter("@ah2", SqlColumnType.float, Val(PaymentAmountTextBox.Text), ParamDirection.Input, True)
        BC.AddParameter("@ah3", SqlColumnType.float, Val(ExpenseAmountTextBox.Text), ParamDirection.Input, True)
        BC.AddParameter("@ah4", SqlColumnType.float, Val(PaymentSubtotalTextBox.Text), ParamDirection.Input, True)
        BC.AddParameter("@ah5", SqlColumnType.float, Val(ExpenseSubtotalTextBox.Text), ParamDirection.Input, True)
        BC.AddParameter("@ah6", SqlColumnType.float, Val(PaymentTotalTextBox.Text), ParamDirection.Input, True)
        BC.AddParameter("@ah7", SqlColumnType.float, Val(ExpenseTotalTextBox.Text), ParamDirection.Input, True)
        BC.AddParameter("@ah8", SqlColumnType.float, Val(PaymentPaidTextBox.Text), ParamDirection.Input, True)
        BC.AddParameter("@ah9", SqlColumnType.float, Val(PaymentBalanceTextBox.Text), ParamDirection.Input, True)
        BC.AddParameter("@ah10", SqlColumnType.float, Val(ExpensePaidTextBox.Text), ParamDirection.Input, True)
        BC.AddParameter("@ah11", SqlColumnType.float, Val(ExpenseBalanceTextBox.Text), ParamDirection.Input, True)
        BC.AddParameter("@ah12", SqlColumnType.float, Ltot1, ParamDirection.Input, True)
        ' From here @ah13 is always an empty string, and @ah17 and @ah18 are always zero.
        BC.AddParameter("@ah13", SqlColumnType.varchar, "", ParamDirection.Input, True)
        BC.AddParameter("@ah14", SqlColumnType.float, Ltot2, ParamDirection.Input, True)
        BC.AddParameter("@ah15", SqlColumnType.float, Ltot3, ParamDirection.Input, True)
        BC.AddParameter("@ah16", SqlColumnType.float, Ltot4, ParamDirection.Input, True)
        BC.AddParameter("@ah17", SqlColumnType.float, 0, ParamDirection.Input, True)
        BC.AddParameter("@ah18", SqlColumnType.float, 0, ParamDirection.Input, True)
        BC.AddParameter("@ah19", SqlColumnType.int, AppConfig.EntryUserId, ParamDirection.Input, True)
        ' The dates go as text in AppConfig.DbDateFormat. BtSave_Click has already checked that
        ' DocumentDateEdit is not empty, and EntryDateEdit was set to the current time on load.
        BC.AddParameter("@ah20", SqlColumnType.DateTime, Format(DocumentDateEdit.EditValue, AppConfig.DbDateFormat), ParamDirection.Input, True)
        BC.AddParameter("@ah21", SqlColumnType.DateTime, Format(EntryDateEdit.EditValue, AppConfig.DbDateFormat), ParamDirection.Input, True)
        ' The same number that chose the header in ShowRecordDetails and that BtSave_Click passes
        ' to the list refresh.
        BC.AddParameter("@ah22", SqlColumnType.int, Val(SummaryHintLabel.Text), ParamDirection.Input, True)
        BC.ExecuteCommand()

        ' Runs after backHADD and writes the payment total, expense amount, payment amount and
        ' user into trheader for the row whose aid equals the record id.
        TheSQL = "update trheader set atotal = " & CStr(Val(PaymentTotalTextBox.Text)) & ", abeban = " & CStr(Val(ExpenseAmountTextBox.Text)) & ", abayar = " & CStr(Val(PaymentAmountTextBox.Text)) & ", auser = " & CStr(AppConfig.EntryUserId) & " where aid = " & CStr(Val(RecordIdLabel.Text))
        BC.ExecuteNonQuery(TheSQL)
    End Sub

    ''' <summary>
    ''' The steps depend on their order: ids and lookups first, then header and lines, then the
    ''' AppConfig overrides on the rows, then the saved grid layout.
    ''' </summary>
    Private Sub DocumentEntryForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Stays 0 when DocumentEntryMode matches none of the three modes. Then no lookups load and BtSave_Click
        ' refuses to save.
        RecordIdLabel.Text = CStr(0)
        ' EntryDateEdit starts at the current time and is sent as @ah21 on save.
        EntryDateEdit.EditValue = DateTime.Now

        Select Case AppConfig.DocumentEntryMode
            Case "FORM REIMBURSE"
                ' My.Forms returns the default instance of each routing form, so these values are
                ' whatever that instance shows when this form loads.
                RecordIdLabel.Text = My.Forms.PrimaryRoutes.angs.Text
                SummaryHintLabel.Text = My.Forms.PrimaryRoutes.anbz.Text
                TrNoTextBox.Text = My.Forms.PrimaryRoutes.angu.Text
                HeaderNameTextBox.Text = My.Forms.PrimaryRoutes.angw.Text
                ' The reimburse and keluar modes both bind the tbsid and tbhead lookups; only the
                ' masuk mode uses tbVia and tbMBid.
                LoadProductLookup()
                LoadOwnerLookup()
            Case "FORM BARANG MASUK"
                RecordIdLabel.Text = My.Forms.SecondaryRoutes.aozs.Text
                TrNoTextBox.Text = My.Forms.SecondaryRoutes.aozc.Text
                HeaderNameTextBox.Text = My.Forms.SecondaryRoutes.aozp.Text
                SummaryHintLabel.Text = My.Forms.SecondaryRoutes.aozh.Text
                LoadProductLookupByCategory()
                LoadOwnerLookupByCategory()
            Case "FORM BARANG KELUAR"
                RecordIdLabel.Text = My.Forms.TertiaryRoutes.aqdu.Text
                SummaryHintLabel.Text = My.Forms.TertiaryRoutes.apzo.Text
                TrNoTextBox.Text = My.Forms.TertiaryRoutes.aqdw.Text
                HeaderNameTextBox.Text = My.Forms.TertiaryRoutes.aqdy.Text
                LoadProductLookup()
                LoadOwnerLookup()
        End Select

        ' Loads the header first, from SummaryHintLabel, then the lines from RecordIdLabel. The
        ' mode switch just above set both labels.
        ShowRecordDetails()
        BuildCalculatedRows()

        ' When AppConfig.bwcr is above 0, every row, including the trailing blank one, gets it as
        ' Colg1. Cole3 is then recomputed as Colw3 times Colz3 over 100, to two places: 250 and 12
        ' give 30.00. This runs before the bwco block, so Cole3 uses the loaded Colz3, not bwco.
        If CDbl(AppConfig.bwcr) > 0 Then
            For i As Integer = 0 To Dgb_View.RowCount - 1
                Dgb_View.SetRowCellValue(i, "Colg1", AppConfig.bwcr)
                Dgb_View.SetRowCellValue(i, "Cole3", Format(Val(Dgb_View.GetRowCellValue(i, "Colw3")) * Val(Dgb_View.GetRowCellValue(i, "Colz3")) / 100, "0.00"))
            Next
        End If

        ' When AppConfig.bwco is above 0, every row's Colz3 is set to it and Colv4 to it formatted
        ' as "0.00", so 11 gives "11.00". lkf1 is still False here, so Dgb_View_CellValueChanged
        ' recalculates nothing from these writes.
        If CDbl(AppConfig.bwco) > 0 Then
            For i As Integer = 0 To Dgb_View.RowCount - 1
                Dgb_View.SetRowCellValue(i, "Colz3", AppConfig.bwco)
                Dgb_View.SetRowCellValue(i, "Colv4", Format(Val(AppConfig.bwco), "0.00"))
            Next
        End If

        ' Starts input on the document date, the one field BtSave_Click insists on.
        DocumentDateEdit.Focus()

        ' These layout names must match the ones GridLayoutMenuItem_Click passes to AppConfig.ShowGridMenu
        ' for the same mode.
        Select Case AppConfig.DocumentEntryMode
            Case "FORM REIMBURSE"
                AppConfig.LoadGridLayout(Dgb_View, "LayoutReimburse")
            Case "FORM BARANG MASUK"
                AppConfig.LoadGridLayout(Dgb_View, "LayoutMasuk")
            Case "FORM BARANG KELUAR"
                AppConfig.LoadGridLayout(Dgb_View, "LayoutKeluar")
        End Select
    End Sub

    ''' <summary>
    ''' Checks the document date first, then the record id; a zero id shows a message and closes the
    ''' form with nothing saved. Otherwise it saves each row, then the header. The routing form that
    ''' supplied the ids then refreshes its list, with SummaryHintLabel passed as an integer.
    ''' </summary>
    Private Sub BtSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtSave.Click
        If DocumentDateEdit.Text = "" Then
            MsgBox("Tanggal belum diisi", MsgBoxStyle.Information)
            DocumentDateEdit.Focus()
            Exit Sub
        End If

        If Val(RecordIdLabel.Text) = 0 Then
            MsgBox("Data belum dipilih", MsgBoxStyle.Information)
            Me.Close()
            Exit Sub
        End If

        ' Rows are saved before SaveDocument. The loop covers every grid row, including the
        ' trailing blank one.
        For i As Integer = 0 To Dgb_View.RowCount - 1
            SaveDetailRow(i)
        Next

        SaveDocument()

        ' Each mode calls back into the same routing form its ids came from in
        ' DocumentEntryForm_Load.
        Select Case AppConfig.DocumentEntryMode
            Case "FORM REIMBURSE"
                My.Forms.PrimaryRoutes.anmz()
                My.Forms.PrimaryRoutes.anlx("", CInt(SummaryHintLabel.Text))
            Case "FORM BARANG MASUK"
                My.Forms.SecondaryRoutes.apih()
                My.Forms.SecondaryRoutes.aphg("", CInt(SummaryHintLabel.Text), "")
            Case "FORM BARANG KELUAR"
                My.Forms.TertiaryRoutes.aqky()
                My.Forms.TertiaryRoutes.aqjy("", CInt(SummaryHintLabel.Text))
        End Select

        ' Clears the mode, so a later load of this form without setting DocumentEntryMode falls through every
        ' Select Case.
        AppConfig.DocumentEntryMode = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without writing anything; changes in the grid and boxes are only sent by
    ''' BtSave_Click.
    ''' </summary>
    Private Sub BtCancel_Click(sender As Object, e As EventArgs) Handles BtCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Filters keys in two numeric text boxes. Enter turns an empty box into "0" and moves focus
    ''' with Tab, and Backspace always passes. The first dot passes, and any other key that fails
    ''' AppConfig.IsNumericKey is dropped.
    ''' </summary>
    Private Sub NumericBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles HiddenCodeTextBox.KeyPress, SecondaryCodeTextBox.KeyPress
        If e.KeyChar = ChrW(13) Then
            If Trim(CStr(sender.Text)) = "" Then
                sender.Text = "0"
            End If
            SendKeys.Send("{TAB}")
        End If

        If e.KeyChar = ChrW(8) Then
            Exit Sub
        End If

        ' sender is late bound, so this works for either box through its Text property. Once the
        ' text loses its dot, the flag clears and a new dot is accepted.
        If CBool(Not sender.Text.Contains(".")) Then
            DotEntered = False
        End If

        ' Only the first dot skips the AppConfig.IsNumericKey test; a second dot goes through it.
        If e.KeyChar = "."c And Not DotEntered Then
            DotEntered = True
            Exit Sub
        End If

        ' Replacing the key with ChrW(0) stops the text box from inserting the typed character.
        If Not AppConfig.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If

        If Not AppConfig.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Enter in either date box moves focus to the next control.
    ''' </summary>
    Private Sub DateEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DocumentDateEdit.KeyPress, EntryDateEdit.KeyPress
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Uses the proof kind "zFil", the same one BtCariBukti_Click looks up, so the viewer finds
    ''' what this button attached.
    ''' </summary>
    Private Sub BtBrowsBukti_Click(sender As Object, e As EventArgs) Handles BtBrowsBukti.Click
        AttachFile("zFil")
    End Sub

    ''' <summary>
    ''' Counts tbbukti rows for this record and proof kind, and opens a file dialog only when there
    ''' are none. A confirmed pick stores the path, extension and name in the fields and calls
    ''' UploadAttachment. A cancelled dialog does nothing, and an existing proof only shows a
    ''' message.
    ''' </summary>
    Public Sub AttachFile(ByVal proofKind As String)
        TheSQL = "select count(*) from tbbukti where aid = " & CStr(Val(RecordIdLabel.Text)) & " and ajenis = '" & proofKind & "'"
        If BC.ExecuteScalar(TheSQL) = 0 Then
            Dim dialog As New OpenFileDialog
            dialog.Filter = "All Files|*.*"
            If dialog.ShowDialog(Me) = DialogResult.OK Then
                file_bukti = dialog.FileName
                ' Path.GetExtension keeps the dot, so "scan.pdf" gives ".pdf", and
                ' Path.GetFileName gives "scan.pdf" without its folder.
                ext_bukti = Path.GetExtension(file_bukti)
                nmubh_bukti = Path.GetFileName(file_bukti)
                UploadAttachment(proofKind)
                Exit Sub
            End If
        Else
            MsgBox("Bukti sudah ada", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Runs on FormClosed and disposes the form.
    ''' </summary>
    Private Sub DocumentEntryForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Reads the picked file, records it in the database through btbukti_iden, then copies it into
    ''' AppConfig.ProofFileFolder. If ReadAllBytes fails, nothing is written. If the copy fails
    ''' after the procedure ran, the database already holds the row, and AttachFile's count check
    ''' then refuses another pick for this record and kind.
    ''' </summary>
    Public Sub UploadAttachment(ByVal proofKind As String)
        Dim fileBytes() As Byte = File.ReadAllBytes(file_bukti)
        ' The target name is record id, a 14-digit timestamp to the second, and the original file
        ' name, under AppConfig.ProofFileFolder. File.Copy below does not overwrite an existing target.
        Dim targetPath As String = AppConfig.ProofFileFolder & "\" & Trim(RecordIdLabel.Text).ToString() & "_" & DateTime.Now.ToString("yyyyMMddHHmmss") & "_" & nmubh_bukti

        BC.SetCommand("btbukti_iden", CommandKind.StoredProcedure)
        BC.AddParameter("@adt1", SqlColumnType.int, Val(RecordIdLabel.Text), ParamDirection.Input, True)
        BC.AddParameter("@adt2", SqlColumnType.varchar, proofKind, ParamDirection.Input, True)
        BC.AddParameter("@adt3", SqlColumnType.varchar, targetPath, ParamDirection.Input, True)
        BC.AddParameter("@adt4", SqlColumnType.varchar, ext_bukti, ParamDirection.Input, True)
        BC.AddParameter("@adt5", SqlColumnType.varchar, nmubh_bukti, ParamDirection.Input, True)
        BC.AddParameter("@adt6", SqlColumnType.varbinary, fileBytes, ParamDirection.Input, True)
        ' The description joins the header name and transaction number, so header "ABC" and number
        ' "7" give "Bukti ABC / 7".
        BC.AddParameter("@adt7", SqlColumnType.varchar, "Bukti " & Trim(HeaderNameTextBox.Text) & " / " & Trim(TrNoTextBox.Text), ParamDirection.Input, True)
        BC.ExecuteCommand()

        ' The message shows before File.Copy runs.
        MsgBox("Bukti berhasil disimpan", MsgBoxStyle.OkOnly)
        File.Copy(file_bukti, targetPath)
    End Sub

    Private Sub BtCariBukti_Click(sender As Object, e As EventArgs) Handles BtCariBukti.Click
        ViewReport("zFil")
    End Sub

    ''' <summary>
    ''' Opens the proof file stored for this record and kind, found by its path in tbbukti.
    ''' </summary>
    Public Sub ViewReport(ByVal proofKind As String)
        TheSQL = "select apath from tbbukti where aid = " & CStr(Val(RecordIdLabel.Text)) & " and ajenis = '" & proofKind & "'"
        ' ProcessStartInfo opens the stored path with the program associated with its extension,
        ' since UseShellExecute defaults to True on .NET Framework. A record with no proof yet has
        ' no path, and nothing is started.
        Dim proofPath As String = CStr(BC.ExecuteScalar(TheSQL))
        If proofPath = "" Then
            MsgBox("Bukti belum ada", MsgBoxStyle.Information)
            Exit Sub
        End If
        Process.Start(New ProcessStartInfo(proofPath))
    End Sub

    ''' <summary>
    ''' Shows the grid menu for the current mode's layout; with no mode set, nothing happens.
    ''' </summary>
    Private Sub GridLayoutMenuItem_Click(sender As Object, e As EventArgs) Handles GridLayoutMenuItem.Click
        Select Case AppConfig.DocumentEntryMode
            Case "FORM REIMBURSE"
                AppConfig.ShowGridMenu(Dgb_View, "LayoutReimburse", Me)
            Case "FORM BARANG MASUK"
                AppConfig.ShowGridMenu(Dgb_View, "LayoutMasuk", Me)
            Case "FORM BARANG KELUAR"
                AppConfig.ShowGridMenu(Dgb_View, "LayoutKeluar", Me)
        End Select
    End Sub

    ''' <summary>
    ''' The first user edit turns on the recalculation in Dgb_View_CellValueChanged for the rest of
    ''' the form's life.
    ''' </summary>
    Private Sub Dgb_View_CellValueChanging(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles Dgb_View.CellValueChanging
        Me.lkf1 = True
    End Sub

    ''' <summary>
    ''' Copies the Jenis cell of the row picked in the popup into the focused grid row's Colv5, then
    ''' tabs on. The empty Catch drops any error, for example when sender is not a SearchLookUpEdit
    ''' and TryCast returns Nothing.
    ''' </summary>
    Private Sub ProductLookupEdit_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductLookupEdit.EditValueChanged
        Try
            Dim identity As Object = TryCast(sender, DevExpress.XtraEditors.SearchLookUpEdit).Properties.View.GetFocusedRowCellValue("Jenis")
            Dgb_View.SetRowCellValue(Dgb_View.FocusedRowHandle, "Colv5", identity)
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only the column caption changes; the field name and the data stay as they were.
    ''' </summary>
    Private Sub Dgb_View_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Dgb_View.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' InputBox returns an empty string on Cancel, which keeps the caption. The
            ' default text is the field name, for example Colv5.
            Dim newCaption As String = InputBox("Edit Nama yang salah", "Rubah Nama yang salah", Dgb_View.FocusedColumn.FieldName, -1, -1)
            If newCaption <> "" Then Dgb_View.FocusedColumn.Caption = newCaption
        End If
    End Sub

    ''' <summary>
    ''' Copies the Kode cell of the picked owner row into Colv6 of the focused grid row and tabs on.
    ''' Errors are dropped as in ProductLookupEdit_EditValueChanged.
    ''' </summary>
    Private Sub OwnerLookupEdit_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OwnerLookupEdit.EditValueChanged
        Try
            Dim identity As Object = TryCast(sender, DevExpress.XtraEditors.SearchLookUpEdit).Properties.View.GetFocusedRowCellValue("Kode")
            Dgb_View.SetRowCellValue(Dgb_View.FocusedRowHandle, "Colv6", identity)
            SendKeys.Send("{TAB}")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Recalculates the focused row after a cell edit, then rebuilds the header sums. It works on
    ''' the focused DataRow, so it assumes the edit landed there; negative handles, such as the
    ''' new-item or group rows, leave at once. The empty Catch stops the rest on any error, keeping
    ''' writes already made and skipping the totals.
    ''' </summary>
    Private Sub Dgb_View_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles Dgb_View.CellValueChanged
        If lkf1 = False Then
            Exit Sub
        End If

        Try
            Dim campaignView As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
            If Dgb_View.FocusedRowHandle < 0 Then Exit Sub
            Dim DR1 As DataRow = Dgb_View.GetFocusedDataRow

            Dim hj As String = e.Column.FieldName
            Select Case hj
                ' When Colu4, Colw4, Colx3 or Colz3 changes, Colx2 becomes Colv2 minus Cola2, so
                ' 500 and 120 give 380.00.
                Case "Colu4", "Colw4", "Colx3", "Colz3"
                    DR1.Item("Colx2") = Format(Val(DR1.Item("Colv2")) - Val(DR1.Item("Cola2")), "0.00")

                    ' With AppConfig.bwdp "C" in any case, Colj1 is (Colx4 minus Colu4) times
                    ' Colz3 when Colx2 exceeds Colu4, else 0. Otherwise Colv1 is Colx2 times Colz4
                    ' when Colx2 exceeds Coly4, else 0: Colx2 380, Coly4 300 and Colz4 0.1 give
                    ' 38.00.
                    If UCase(AppConfig.bwdp) = "C" Then
                        If Val(DR1.Item("Colx2")) > Val(DR1.Item("Colu4")) Then
                            DR1.Item("Colj1") = Format((Val(DR1.Item("Colx4")) - Val(DR1.Item("Colu4"))) * Val(DR1.Item("Colz3")), "0.00")
                        Else
                            DR1.Item("Colj1") = 0
                        End If
                    ElseIf Val(DR1.Item("Colx2")) > Val(DR1.Item("Coly4")) Then
                        DR1.Item("Colv1") = Format(Val(DR1.Item("Colx2")) * Val(DR1.Item("Colz4")), "0.00")
                    Else
                        DR1.Item("Colv1") = 0
                    End If
            End Select

            hj = e.Column.FieldName
            Select Case hj
                ' Branches on the row's current Colv5 with exact, case-sensitive matches. Every
                ' branch except "NOTA" rewrites Colv5, so a later trigger follows the new value:
                ' "ppn11" becomes "PPh 23", whose branch then sets "EVEN". "PH" becomes "PPN",
                ' which no branch matches, while "DGD" stays and recomputes each time. Example:
                ' "BM" with Colu3 4 and Colw4 25 sets Colu4 to 100 in AppConfig.bwbn and Colv5 to
                ' "PKS".
                Case "Colv5", "Colg2"
                    Dim lookupValue As Object = Dgb_View.GetFocusedRowCellValue("Colv5")
                    If lookupValue = "PH" Then
                        DR1.Item("Colw2") = Format(Val(DR1.Item("Coly4")) * Val(DR1.Item("Colw4")), AppConfig.bwbn)
                        DR1.Item("Colv5") = "PPN"
                    ElseIf lookupValue = "BM" Then
                        DR1.Item("Colu4") = Format(Val(DR1.Item("Colu3")) * Val(DR1.Item("Colw4")), AppConfig.bwbn)
                        DR1.Item("Colv5") = "PKS"
                    ElseIf lookupValue = "DGD" Then
                        DR1.Item("Colu4") = Format(Val(DR1.Item("Colw4")) * Val(DR1.Item("Colw1")), AppConfig.bwbn)
                        DR1.Item("Colv5") = "DGD"
                    ElseIf lookupValue = "ppn11" Then
                        DR1.Item("Colab") = Format(1 * Val(DR1.Item("Colw4")), AppConfig.bwbn)
                        DR1.Item("Colv5") = "PPh 23"
                    ElseIf lookupValue = "PPh 23" Then
                        ' These read the grid's values for the same row, so they see any writes to
                        ' DR1 made earlier in this handler.
                        If Dgb_View.GetFocusedRowCellValue("Cole1") <> Dgb_View.GetFocusedRowCellValue("Colu3") Then
                            If Dgb_View.GetFocusedRowCellValue("Cole1") > Dgb_View.GetFocusedRowCellValue("Coly3") Then
                                DR1.Item("Colw2") = Format(Val(DR1.Item("Coly3")) * Val(DR1.Item("Colx2")), AppConfig.bwbn)
                            Else
                                DR1.Item("Colw2") = Format(Val(DR1.Item("Cola2")) * Val(DR1.Item("Colx2")), AppConfig.bwbn)
                            End If
                        Else
                            DR1.Item("Colu4") = Format(Val(DR1.Item("Coly3")) * Val(DR1.Item("Colw1")), AppConfig.bwbn)
                        End If
                        DR1.Item("Colv5") = "EVEN"
                    ElseIf lookupValue = "NOTA" Then
                        If Dgb_View.GetFocusedRowCellValue("Cole1") <> Dgb_View.GetFocusedRowCellValue("Colu3") Then
                            If Dgb_View.GetFocusedRowCellValue("Colw4") < Dgb_View.GetFocusedRowCellValue("Colu3") Then
                                DR1.Item("Colu4") = Format(Val(DR1.Item("Colu3")) * Val(DR1.Item("Colz3")), AppConfig.bwbn)
                            Else
                                DR1.Item("Colw2") = Format(Val(DR1.Item("Colw4")) * Val(DR1.Item("Colw1")), AppConfig.bwbn)
                            End If
                        Else
                            DR1.Item("Colu4") = Format(Val(DR1.Item("Colu3")) * Val(DR1.Item("Colw4")), AppConfig.bwbn)
                        End If
                    End If

                    ' When Colg2 is True, Colw2 becomes Colab less Colg1 and Colu1 becomes Col2_bt
                    ' plus Colg1: Colab 200, Colg1 20 and Col2_bt 50 give 180.00 and 70.00. When
                    ' Colg2 is False, Colab is copied into Col2_bt and Colw2 into Coly2.
                    If Dgb_View.GetFocusedRowCellValue("Colg2") = True Then
                        DR1.Item("Colw2") = Format(Val(DR1.Item("Colab")) - Val(DR1.Item("Colg1")), "0.00")
                        DR1.Item("Colu1") = Format(Val(DR1.Item("Col2_bt")) + Val(DR1.Item("Colg1")), "0.00")
                    Else
                        DR1.Item("Col2_bt") = Format(Val(DR1.Item("Colab")), "0.00")
                        DR1.Item("Coly2") = Format(Val(DR1.Item("Colw2")), "0.00")
                    End If

                ' Applies the same scheme to Colv6 on the owner side, mostly writing Cola2. "PH"
                ' becomes "PPN", "BM" becomes "PKS", "ppn11" becomes "PPh 23" and "PPh 23" becomes
                ' "EVEN". "NOTA" becomes "Nota", which no longer matches on the next trigger.
                Case "Colv6", "Colw5"
                    Dim ownerValue As Object = Dgb_View.GetFocusedRowCellValue("Colv6")
                    If ownerValue = "PH" Then
                        DR1.Item("Cole3") = Format(Val(DR1.Item("Coly4")) * Val(DR1.Item("Colw4")), AppConfig.bwbn)
                        DR1.Item("Colv6") = "PPN"
                    ElseIf ownerValue = "BM" Then
                        DR1.Item("Cola2") = Format(Val(DR1.Item("Colu3")) * Val(DR1.Item("Col12")), AppConfig.bwbn)
                        DR1.Item("Colv6") = "PKS"
                    ElseIf ownerValue = "DGD" Then
                        DR1.Item("Cola2") = Format(Val(DR1.Item("Colw4")) * Val(DR1.Item("Colw1")), AppConfig.bwbn)
                        DR1.Item("Colv6") = "DGD"
                    ElseIf ownerValue = "ppn11" Then
                        DR1.Item("Cola2") = Format(1 * Val(DR1.Item("Colz3")), AppConfig.bwbn)
                        DR1.Item("Colv6") = "PPh 23"
                    ElseIf ownerValue = "PPh 23" Then
                        DR1.Item("Cola2") = Format(Val(DR1.Item("Coly4")) * Val(DR1.Item("Colw1")), AppConfig.bwbn)
                        ' Reads the Cola2 just written above, since the grid shows DR1's row.
                        If Dgb_View.GetFocusedRowCellValue("Cola2") <> Dgb_View.GetFocusedRowCellValue("Colu3") Then
                            If Dgb_View.GetFocusedRowCellValue("Cola2") > Dgb_View.GetFocusedRowCellValue("Coly3") Then
                                DR1.Item("Cola2") = Format(Val(DR1.Item("Colu3")) * Val(DR1.Item("Col12")), AppConfig.bwbn)
                            Else
                                DR1.Item("Cola2") = Format(Val(DR1.Item("Cola2")) * Val(DR1.Item("Colz3")), AppConfig.bwbn)
                            End If
                        Else
                            DR1.Item("Colv2") = Format(Val(DR1.Item("Colu3")) * Val(DR1.Item("Colw4")), AppConfig.bwbn)
                        End If
                        DR1.Item("Colv6") = "EVEN"
                    ElseIf ownerValue = "NOTA" Then
                        If Dgb_View.GetFocusedRowCellValue("Cole1") <> Dgb_View.GetFocusedRowCellValue("Colu3") Then
                            If Dgb_View.GetFocusedRowCellValue("Cola2") < Dgb_View.GetFocusedRowCellValue("Colu3") Then
                                DR1.Item("Cola2") = Format(Val(DR1.Item("Colu3")) * Val(DR1.Item("Colw1")), AppConfig.bwbn)
                            Else
                                DR1.Item("Cola2") = Format(Val(DR1.Item("Colw4")) * Val(DR1.Item("Colw1")), AppConfig.bwbn)
                            End If
                        Else
                            DR1.Item("Cola2") = Format(Val(DR1.Item("Colu3")) * Val(DR1.Item("Col12")), AppConfig.bwbn)
                        End If
                        DR1.Item("Colv6") = "Nota"
                    End If

                    ' When Colw5 is True, Colv2 becomes Cole3 less Colj1 and Colu6 becomes Cole3
                    ' plus Colj1. When Colw5 is False, Cola2 is copied into Cole3 and then that
                    ' Cole3 into Colu6, so Cola2 80 gives 80.00 in both.
                    If Dgb_View.GetFocusedRowCellValue("Colw5") = True Then
                        DR1.Item("Colv2") = Format(Val(DR1.Item("Cole3")) - Val(DR1.Item("Colj1")), "0.00")
                        DR1.Item("Colu6") = Format(Val(DR1.Item("Cole3")) + Val(DR1.Item("Colj1")), "0.00")
                    Else
                        DR1.Item("Cole3") = Format(Val(DR1.Item("Cola2")), "0.00")
                        DR1.Item("Colu6") = Format(Val(DR1.Item("Cole3")), "0.00")
                    End If
            End Select

            ' PaymentAmountTextBox becomes the sum of Colu1 over all rows, and
            ' ExpenseAmountTextBox below becomes the sum of Colu6. BuildCalculatedRows loads no
            ' Colu1, so a row counts 0 here until the Colg2-True branch has written its Colu1.
            PaymentAmountTextBox.Clear()
            For i As Integer = 0 To Dgb_View.RowCount - 1
                PaymentAmountTextBox.Text = CStr(Val(PaymentAmountTextBox.Text) + Val(Dgb_View.GetRowCellValue(i, "Colu1")))
            Next

            ExpenseAmountTextBox.Clear()
            For i As Integer = 0 To Dgb_View.RowCount - 1
                ExpenseAmountTextBox.Text = CStr(Val(ExpenseAmountTextBox.Text) + Val(Dgb_View.GetRowCellValue(i, "Colu6")))
            Next

            ' Both recalculations read the amount boxes just rebuilt, so they must run after the
            ' two sums.
            RecalculateLowerTotals()
            RecalculateUpperTotals()
        Catch ex As Exception
        End Try
    End Sub

End Class

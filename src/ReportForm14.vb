' Builds a grid report of tora_eksternal rows for the current department, filtered by the form's
' text boxes, number boxes and date range, and adds to each row its summed bayar_tora amounts and
' the remaining balance. The search button calls BuildReport. BuildReport runs one main query into
' the shared ds DataSet, then one scalar query per row, copies the results into a fresh DataTable
' bound to _reportGrid, and sets footer totals and widths on _reportView. The export button writes
' that view to an .xls file, and the menu item passes it to a shared export helper. The shared str
' field holds whichever SQL text was built last.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions
Imports System.Drawing.Printing
Imports System.Management
Imports Microsoft.Reporting.WinForms
Imports DevExpress.XtraGrid
Imports DevExpress.LookAndFeel

Public Class ReportForm14

    ''' <summary>
    ''' BuildReport clears and refills this DataSet on each call, so it holds only the latest search
    ''' result.
    ''' </summary>
    Dim ds As New DataSet
    Dim sqlcon As New DataAccess3

    Dim str As String
    Dim sedang_tampil As Boolean = False

    ''' <summary>
    ''' Fills a combo box from any query. A blank first entry lets the user pick no value, and the
    ''' second column of each result row follows it. Existing items are not removed, so calling this
    ''' twice on the same box repeats the entries.
    ''' </summary>
    Public Sub LoadComboItems(ByVal ss As ComboBox, ByVal sss As String)
        Dim dspas As New DataSet
        dspas.Clear()
        str = sss
        sqlcon.ExecQuery(str, dspas)

        ss.Items.Add("")

        For i As Integer = 0 To (dspas.Tables(0).Rows.Count) - 1 ' For added more values from the DB 
            ' Item(1) means the query must return at least two columns, and the first column is
            ' not shown.
            ss.Items.Add(dspas.Tables(0).Rows(i).Item(1))
        Next
        dspas.Dispose()

    End Sub

    ''' <summary>
    ''' Each call builds a new DataTable and rebinds the grid, so rows and column settings from an
    ''' earlier search do not carry over.
    ''' </summary>
    Public Sub BuildReport()
        Dim Dt As DataTable = New DataTable()
        Dt.Columns.Add("no", GetType(Integer))
        Dt.Columns.Add("id", GetType(Integer))
        Dt.Columns.Add("idrit", GetType(Integer))
        Dt.Columns.Add("date", GetType(DateTime))
        Dt.Columns.Add("vendor_id", GetType(Integer))
        Dt.Columns.Add("vendor_nama", GetType(String))
        Dt.Columns.Add("tgl", GetType(DateTime))
        Dt.Columns.Add("sj_id", GetType(Integer))
        Dt.Columns.Add("sj_nomor", GetType(String))
        Dt.Columns.Add("dept_id", GetType(Integer))
        ' The column name, including its space and colon, becomes the grid caption, and the
        ' assignment in the loop must use the exact same string.
        Dt.Columns.Add("Keterangan :", GetType(String))
        Dt.Columns.Add("pokok", GetType(Decimal))
        Dt.Columns.Add("cash_advance", GetType(Decimal))
        Dt.Columns.Add("meal", GetType(Decimal))
        Dt.Columns.Add("labour", GetType(Decimal))
        Dt.Columns.Add("grandtotal", GetType(Decimal))
        Dt.Columns.Add("keamanan", GetType(Decimal))
        Dt.Columns.Add("air", GetType(Decimal))
        Dt.Columns.Add("terbayar", GetType(Decimal))
        Dt.Columns.Add("sisa", GetType(Decimal))

        ds.Clear()
        ' Clearing the view's columns lets the grid create them again from the new DataTable, so
        ' the summary and alignment settings below apply to fresh columns.
        _reportView.Columns.Clear()

        Dim txtfilter As String = ""

        ' Val reads the leading number of the text, so blank or non-numeric input gives 0 and adds
        ' no filter. For example, "12abc" gives 12 and appends " and sj.sj = 12". Invariant
        ' culture keeps a period as the decimal separator.
        If Val(_secondCodeBox.Text) <> 0 Then
            txtfilter = txtfilter & " and sj.sj = " & Val(_secondCodeBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If

        If Val(_firstCodeBox.Text) <> 0 Then
            txtfilter = txtfilter & " and tora.no_tora = " & Val(_firstCodeBox.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If

        ' Both LIKE filters wrap the trimmed text in % wildcards, so empty boxes match every row,
        ' and doubling single quotes stops a quote in the text from ending the literal. isnull
        ' turns a missing truck number or note into '' so those rows still match an empty filter.
        ' Dates are compared on the date part only, and both ends of the range are included.
        str = "select tora.id_tora, tora.id_rit, tora.tgl_tora, tora.id_vendor, vendor.vendor_nama, sj.tgl sj_tgl, sj.id_sj, sj.sj sj_nomor, tora.dept_id, tora.keterangan, " & _
            "tora.pokok, tora.cash_advance, tora.meal, tora.labour, tora.grandtotal, tora.keamanan, tora.air " & _
            "from tora_eksternal tora left join sj on sj.id_sj = tora.id_do " & _
            "left join vendor on vendor.vendor_id = tora.id_vendor " & _
            "left join truck_external on truck_external.truck_id = tora.id_truck " & _
            "where tora.flaghapus <> 1 and tora.id_dept = " & CStr(AppSettings.DepartmentId) & " and isnull(truck_external.truck_nomor,'') like '%" & Trim(_nameBox.Text).Replace("'", "''") & "%' and isnull(tora.keterangan,'') like '%" & Trim(_ownerBox.Text).Replace("'", "''") & "%'" & txtfilter & " and convert(date,tora.tgl_tora) between '" & Format(_fromDatePicker.Value, AppSettings.LongDateFormat) & "' and '" & Format(_toDatePicker.Value, AppSettings.LongDateFormat) & "' order by tora.no_tora"

        sqlcon.ExecQuery(str, ds)
        Dim nomor As Integer = 0
        ' Each row gets its own scalar query. isnull(sum(jumlah),0) makes a row with no bayar_tora
        ' records give 0 instead of null.
        For i As Integer = 0 To (ds.Tables(0).Rows.Count) - 1
            nomor = nomor + 1
            Dim terbayar As Double = 0
            str = "select isnull(sum(jumlah),0) from " & AppSettings.DatabaseName & ".dbo.bayar_tora where id_tora = " & ds.Tables(0).Rows(i)("id_tora") & ""
            ' Formatting with NumberFormat and converting back rounds the sum to that format's
            ' precision. For example, with a two-decimal format, 1500.456 becomes 1500.46.
            terbayar = CDbl(Format(terbayar + sqlcon.ExecScalar(str), AppSettings.NumberFormat))
            ' The newly added row is always the last one, so Dt.Rows.Count - 1 addresses it in
            ' each assignment below.
            Dt.Rows.Add()
            Dt.Rows(Dt.Rows.Count - 1)("no") = nomor
            Dt.Rows(Dt.Rows.Count - 1)("id") = ds.Tables(0).Rows(i)("id_tora")
            Dt.Rows(Dt.Rows.Count - 1)("idrit") = ds.Tables(0).Rows(i)("id_rit")
            Dt.Rows(Dt.Rows.Count - 1)("date") = ds.Tables(0).Rows(i)("tgl_tora")
            Dt.Rows(Dt.Rows.Count - 1)("vendor_id") = ds.Tables(0).Rows(i)("id_vendor")
            Dt.Rows(Dt.Rows.Count - 1)("vendor_nama") = ds.Tables(0).Rows(i)("vendor_nama")
            Dt.Rows(Dt.Rows.Count - 1)("tgl") = ds.Tables(0).Rows(i)("sj_tgl")
            Dt.Rows(Dt.Rows.Count - 1)("sj_id") = ds.Tables(0).Rows(i)("id_sj")
            Dt.Rows(Dt.Rows.Count - 1)("sj_nomor") = ds.Tables(0).Rows(i)("sj_nomor")
            Dt.Rows(Dt.Rows.Count - 1)("dept_id") = ds.Tables(0).Rows(i)("dept_id")
            Dt.Rows(Dt.Rows.Count - 1)("Keterangan :") = ds.Tables(0).Rows(i)("keterangan")
            Dt.Rows(Dt.Rows.Count - 1)("pokok") = ds.Tables(0).Rows(i)("pokok")
            Dt.Rows(Dt.Rows.Count - 1)("cash_advance") = ds.Tables(0).Rows(i)("cash_advance")
            Dt.Rows(Dt.Rows.Count - 1)("meal") = ds.Tables(0).Rows(i)("meal")
            Dt.Rows(Dt.Rows.Count - 1)("labour") = ds.Tables(0).Rows(i)("labour")
            Dt.Rows(Dt.Rows.Count - 1)("grandtotal") = ds.Tables(0).Rows(i)("grandtotal")
            Dt.Rows(Dt.Rows.Count - 1)("keamanan") = ds.Tables(0).Rows(i)("keamanan")
            Dt.Rows(Dt.Rows.Count - 1)("air") = ds.Tables(0).Rows(i)("air")
            ' sisa is grandtotal minus terbayar, rounded the same way. For example, grandtotal
            ' 2000 and terbayar 1500.46 give 499.54.
            Dim sisa As Double = CDbl(Format(Dt.Rows(Dt.Rows.Count - 1)("grandtotal") - terbayar, AppSettings.NumberFormat))
            Dt.Rows(Dt.Rows.Count - 1)("terbayar") = terbayar
            Dt.Rows(Dt.Rows.Count - 1)("sisa") = sisa
        Next

        ' Binding creates the grid columns from Dt, so it has to happen before the column lookups
        ' below.
        _reportGrid.DataSource = Dt

        ' Footer totals: cash_advance and keamanan show as whole numbers, and the other summed
        ' columns show two decimals.
        _reportView.Columns("cash_advance").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "cash_advance", "{0:n0}")
        _reportView.Columns("pokok").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "pokok", "{0:n2}")
        _reportView.Columns("grandtotal").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "grandtotal", "{0:n2}")
        _reportView.Columns("meal").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "meal", "{0:n2}")
        _reportView.Columns("keamanan").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "keamanan", "{0:n0}")
        _reportView.Columns("air").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "air", "{0:n2}")
        _reportView.Columns("terbayar").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "terbayar", "{0:n2}")
        _reportView.Columns("sisa").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "sisa", "{0:n2}")

        _reportView.Columns("date").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        _reportView.Columns("no").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        _reportView.Columns("vendor_nama").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near

        ' The no column's footer counts the rows instead of summing them.
        _reportView.Columns("no").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        _reportView.Columns("no").SummaryItem.DisplayFormat = "{0:n0}"

        ' With auto width off, BestFitColumns sizes each column to its content, and a wide report
        ' scrolls horizontally.
        _reportView.OptionsView.ColumnAutoWidth = False
        _reportView.BestFitColumns()
    End Sub

    Private Sub ReportForm14_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnlist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _searchButton.Click
        BuildReport()
        ' This runs after BuildReport so the rule is applied to the newly created columns.
        AppSettings.Application_StyleFormatCondition(_reportView, "status")
    End Sub

    Private Sub txt1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _toDatePicker.KeyPress, _fromDatePicker.KeyPress, _nameBox.KeyPress, _ownerBox.KeyPress, _secondCodeBox.KeyPress, _firstCodeBox.KeyPress
        ' Enter in any filter field moves focus to the next control, as Tab does.
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txt1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _nameBox.TextChanged, _ownerBox.TextChanged, _secondCodeBox.TextChanged, _firstCodeBox.TextChanged

    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _closeButton.Click
        Me.Close()

    End Sub

    Private Sub btnexcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _exportButton.Click
        Call ExportToExcel()
    End Sub

    Public Sub ExportToExcel()

        Dim save_file_dialog As New SaveFileDialog()

        ' If the dialog is cancelled, nothing is exported.
        If save_file_dialog.ShowDialog() = DialogResult.OK Then

            ' Adds .xls only when the chosen name lacks it, ignoring case, so "report.XLS" is kept
            ' as is and "report" becomes "report.xls".
            _reportView.ExportToXls(If(save_file_dialog.FileName.EndsWith(".xls", StringComparison.OrdinalIgnoreCase), save_file_dialog.FileName, save_file_dialog.FileName & ".xls"))

        End If
    End Sub

    Private Sub ExportToExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _exportMenuItem.Click
        ' Exports the same view through the shared helper, passing "Report" and this form.
        AppSettings.Application_ExportToExcell(_reportView, "Report", Me)
    End Sub

End Class

' A form that reports attendance rows from AllFULLTABLEDATA for the current company and a chosen
' date range, optionally narrowed by employee number, shift name and employee name, and shows them
' in a DevExpress grid. On load it fills the employee lookup and sets up the grid. The run button
' shows a wait form around LoadReportData. That method builds the filtered query, fills Ds, writes
' two per-employee totals into each row, copies the rows into a new table, binds it, adds footer
' summaries and then sets column captions and visibility. ConfigureGridColumns and the summary
' lines rely on the columns created when the grid is bound, so they must run after binding.
Imports DevExpress.XtraSplashScreen

Public Class ReportForm23
    ''' <summary>
    ''' Holds the report rows between runs. LoadReportData empties it with Ds.Clear() before filling
    ''' it again.
    ''' </summary>
    Dim Ds As New DataSet
    Dim se As New DataAccess3
    ''' <summary>
    ''' Shared query text. Each method that queries overwrites it, so it only holds the last query
    ''' issued.
    ''' </summary>
    Dim sq As String
    Private Sub UserReport_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        PopulateLookUp(LUE_EMP_ID, "select * from TBL_EMP", "EMP_NAME")
        AppSettings.ClearGrid(_gridView, "AttendanceReport")
        _gridView.OptionsView.ColumnAutoWidth = False
        _gridView.BestFitColumns()
    End Sub
    ''' <summary>
    ''' The display and value members are fixed to EMP_NAME and EMP_ID whatever Txt selects. The
    ''' query must return COM_ID, EMP_ID, Loginname and EMP_NAME for the column settings below to
    ''' work.
    ''' </summary>
    Public Sub PopulateLookUp(ByVal Lue As DevExpress.XtraEditors.LookUpEdit, ByVal Txt As String, ByVal Dis As String)
        Dim [mybase] As New DataSet
        sq = Txt
        se.fillds(sq, [mybase])
        ' Only the first table of the filled DataSet is used as the lookup source.
        Lue.Properties.DataSource = [mybase].Tables(0)
        Lue.Properties.DisplayMember = "EMP_NAME"
        Lue.Properties.ValueMember = "EMP_ID"
        ' PopulateColumns builds one popup column per field of the source table. The hide and
        ' caption lines that follow look those columns up by name.
        Lue.Properties.PopulateColumns()
        Lue.Properties.Columns.Item("COM_ID").Visible = False
        Lue.Properties.Columns.Item("EMP_ID").Visible = False
        Lue.Properties.Columns.Item("Loginname").Visible = False
        Lue.Properties.Columns.Item("EMP_NAME").Caption = Dis
        ' This replaces the caption set from Dis on the line above, so the shown caption is this
        ' fixed text.
        Lue.Properties.Columns.Item("EMP_NAME").Caption = "اِسم"
        Lue.Properties.Columns.Item("EMP_NAME").Width = 180
        Lue.Properties.PopupWidth = 600
    End Sub
    ''' <summary>
    ''' The shift name serves as both display and value, so the selected value is the name text
    ''' itself. The query must return a SHIFT_NAME column.
    ''' </summary>
    Public Sub PopulateLookUpFiltered(ByVal Lue As DevExpress.XtraEditors.LookUpEdit, ByVal Txt As String, ByVal Dis As String)
        Dim [mybase] As New DataSet
        sq = Txt
        se.fillds(sq, [mybase])
        Lue.Properties.DataSource = [mybase].Tables(0)
        Lue.Properties.DisplayMember = "SHIFT_NAME"
        Lue.Properties.ValueMember = "SHIFT_NAME"
        Lue.Properties.PopulateColumns()
        Lue.Properties.Columns.Item("SHIFT_NAME").Caption = Dis
        Lue.Properties.PopupWidth = 300
    End Sub
    ''' <summary>
    ''' Every field named here must exist in the bound table. Columns(name) returns Nothing for an
    ''' absent field, and setting a property on it then fails.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        _gridView.Columns("EMP_ID").Visible = False
        _gridView.Columns("EMP_NAME").Caption = "الاسم"
        _gridView.Columns("EMP_ID").Caption = "الرقم"
        _gridView.Columns("EMP_ID").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        _gridView.Columns("DATEM").Caption = "التاريخ"
        _gridView.Columns("COM_ID").Visible = False
        _gridView.Columns("EMP_DEPT_ID").Visible = False
        _gridView.Columns("EMP_JOB_ID").Visible = False
        _gridView.Columns("EMP_SEX").Visible = False
        _gridView.Columns("EMP_BIRTH").Visible = False
        _gridView.Columns("EMP_NATION").Visible = False
        _gridView.Columns("EMP_MARITAL").Visible = False
        _gridView.Columns("SHIFT_NAME").Caption = "الوردية"
        _gridView.Columns("SHIFT_ID").Visible = False
        _gridView.Columns("ATTEND_STATS").Caption = "ATTEND_STATS"
        _gridView.Columns("SHIFT_IN").Visible = False
        _gridView.Columns("SHIFT_OUT").Visible = False
        _gridView.Columns("SHIFT_GRACE").Visible = False
        _gridView.Columns("SHIFT_LATE").Visible = False
        _gridView.Columns("SHIFT_EARLY").Visible = False
        _gridView.Columns("T_IN").Visible = False
        _gridView.Columns("T_OUT").Visible = False
        _gridView.Columns("T_IN_END").Visible = False
        _gridView.Columns("T_OUT_ST").Visible = False
        _gridView.Columns("IN_DEVICE").Visible = False
        _gridView.Columns("OUT_DEVICE").Visible = False
        _gridView.Columns("DAY_NAME").Visible = False
        _gridView.Columns("HOLIDAY").Visible = False
        _gridView.Columns("TOTAL_HOURS").Caption = "عدد الساعات"
        _gridView.Columns("TOTAL_HOURS").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        _gridView.Columns("SHIFT_IO_ST").Caption = "بداية الوردية"
        _gridView.Columns("SHIFT_IO_ST").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        _gridView.Columns("SHIFT_IO_END").Visible = False
        _gridView.Columns("T_IN_ST").Visible = False
        _gridView.Columns("EMP_CARD").Visible = False
        _gridView.Columns("EMP_MOBILE").Visible = False
        _gridView.Columns("EMP_MAIL").Visible = False
        _gridView.Columns("EMP_START").Visible = False
        _gridView.Columns("EMP_END").Visible = False
        _gridView.Columns("EMP_SALARY").Visible = False
        _gridView.Columns("EMP_BANK").Visible = False
        _gridView.Columns("EMP_ACCOUNT").Visible = False
        _gridView.Columns("EMP_QUAL").Visible = False
        _gridView.Columns("EMP_NOTES").Visible = False
        _gridView.Columns("EMP_PHOTO").Visible = False
        _gridView.Columns("EMP_STATUS").Visible = False
        _gridView.Columns("DEPT_ID").Visible = False
        _gridView.Columns("DEPT_NAME").Visible = False
        _gridView.Columns("JOB_ID").Visible = False
        _gridView.Columns("JOB_NAME").Visible = False
        _gridView.Columns("USER_ID").Visible = False
        _gridView.Columns("ENTRY_DATE").Visible = False
        _gridView.Columns("EMP_ADD").Visible = False
        _gridView.Columns("EMP_CODE").Visible = False
        _gridView.Columns("DEDUCTION").Caption = "الخصم"
        _gridView.Columns("DEDUCTION_H").Caption = "خصم الساعات"
        _gridView.Columns("ID").Visible = False
        _gridView.Columns("PERIOD").Visible = False
        _gridView.Columns("UPDATE_DATE").Visible = False
    End Sub
    Public Sub LoadReportData()
        Ds.Clear()
        ' Clearing the columns lets binding to the new table regenerate them from its schema, so
        ' the per-column settings below start from fresh columns on each run.
        _gridView.Columns.Clear()
        Dim dt As DataTable
        dt = New DataTable
        Dim sr As String = ""
        ' Val gives 0 for empty or non-numeric text, so the employee-number filter is added only
        ' for a positive number. For example, "15" adds " AND EMP_ID= 15", while "abc" adds
        ' nothing.
        If Val(txt_id.Text) > 0 Then
            sr &= " AND EMP_ID= " & Val(txt_id.Text)
        End If
        If _lookUpHidden.Text <> "" Then
            ' Quotes are doubled so a name stays one SQL literal. For example, a shift named
            ' Night's becomes " AND SHIFT_NAME= 'Night''s'".
            sr &= " AND SHIFT_NAME= '" & Replace(Trim(_lookUpHidden.Text), "'", "''") & "'"
        End If
        If LUE_EMP_ID.Text <> "" Then
            sr &= " AND EMP_NAME= '" & Replace(Trim(LUE_EMP_ID.Text), "'", "''") & "'"
        End If
        ' Both dates are formatted with AppSettings.FDate and compared with BETWEEN, so both end
        ' dates are included. The optional filters in sr follow, and rows are ordered by date.
        sq = "SELECT * FROM  AllFULLTABLEDATA where COM_ID = " & AppSettings.CompanyId & " and DATEM between  '" & Format(dat1.Value, AppSettings.FDate) & "'  and   '" & Format(dat2.Value, AppSettings.FDate) & "' " & sr & " order by DATEM"

        se.fillds(sq, Ds)

        ' Each row gets two extra queries keyed on its EMP_ID. These queries filter only by
        ' employee and status, not by company or by the chosen date range.
        For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
            Dim cou1 As Double = 0
            sq = "select COUNT(*) cou from AllFULLTABLEDATA where(ATTEND_STATS = 'E01' or ATTEND_STATS = 'E02')  and EMP_ID =  '" & Ds.Tables(0).Rows(i).Item("EMP_ID") & "'"
            ' Format with "0" rounds the returned count to a whole number as text, and CDbl turns
            ' it back into a Double. For example, a count of 3 gives "3", which gives 3.
            cou1 = CDbl(Format(se.gettotal(sq), "0"))
            Dim disc_OA As Double = 0
            sq = "select SUM(MINUTS_FIRE)disc_OA from AllFULLTABLEDATA where EMP_ID = '" & Ds.Tables(0).Rows(i).Item("EMP_ID") & "'"
            ' The summed MINUTS_FIRE is rounded to two decimals through text. For example, 12.345
            ' gives "12.35", which gives 12.35.
            disc_OA = CDbl(Format(se.gettotal(sq), "0.00"))
            ' Storing the values requires that the query result has DEDUCTION and DEDUCTION_H
            ' columns. The values are written into Ds before the rows are copied, so the copies
            ' carry them.
            Ds.Tables(0).Rows(i).Item("DEDUCTION") = cou1
            Ds.Tables(0).Rows(i).Item("DEDUCTION_H") = disc_OA
        Next
        ' Clone copies only the schema, and ImportRow copies each row's values into dt. The grid
        ' is therefore bound to dt, and the next Ds.Clear() does not empty the rows already shown.
        dt = Ds.Tables(0).Clone()
        For Each DR As DataRow In Ds.Tables(0).Rows
            dt.ImportRow(DR)
        Next
        dgv_msg.DataSource = dt
        _gridView.OptionsView.ColumnAutoWidth = False
        ' Auto width is turned off so the best-fit widths are kept. The fit is done after binding
        ' so it measures the loaded data.
        _gridView.BestFitColumns()
        ' EMP_ID gets a count through its SummaryItem. It also gets a Sum added further down, so
        ' its footer carries two items.
        _gridView.Columns("EMP_ID").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        _gridView.Columns("EMP_ID").SummaryItem.DisplayFormat = "= {0:N2}"
        ' Each Summary.Add appends another footer item to the column, and every run adds them
        ' again to the freshly generated columns. Every field named in these lines must be in dt.
        _gridView.Columns("EMP_NAME").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "EMP_NAME", "={0:N2}")
        _gridView.Columns("DATEM").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "DATEM", "={0:N2}")
        _gridView.Columns("SHIFT_NAME").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "SHIFT_NAME", "={0:N2}")
        _gridView.Columns("SHIFT_IO_ST").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "SHIFT_IO_ST", "={0:N2}")
        _gridView.Columns("SHIFT_IO_END").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "SHIFT_IO_END", "= {0:N2}")
        _gridView.Columns("T_IN_ST").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "T_IN_ST", "={0:N2}")
        _gridView.Columns("T_OUT_END").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "T_OUT_END", "={0:N2}")
        _gridView.Columns("TOTAL_HOURS").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "TOTAL_HOURS", "={0:N2}")
        _gridView.Columns("MINUTS_FIRE").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "MINUTS_FIRE", "={0:N2}")
        _gridView.Columns("ATTEND_STATS").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "ATTEND_STATS", "={0:N2}")
        _gridView.Columns("COUNTS").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "COUNTS", "= {0:N2}")
        _gridView.Columns("BLOOD_TYPE").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "BLOOD_TYPE", "={0:N2}")
        _gridView.Columns("GET_BLOOD").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "GET_BLOOD", "= {0:N2}")
        _gridView.Columns("EMP_ADD").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "EMP_ADD", "={0:N2}")
        _gridView.Columns("EMP_TEL").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "EMP_TEL", "={0:N2}")
        _gridView.Columns("EMP_ID").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "EMP_ID", "={0:N2}")
        _gridView.Columns("DEDUCTION_H").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "DEDUCTION_H", "={0:N2}")
        _gridView.Columns("DEDUCTION").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "DEDUCTION", "= {0:N2}")
        _gridView.Columns("OVER_TIME").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "OVER_TIME", "={0:N2}")
        _gridView.Columns("LATE_MINUTES").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "LATE_MINUTES", "={0:N2}")
        _gridView.Columns("EARLY_MINUTES").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "EARLY_MINUTES", "={0:N2}")
        _gridView.Columns("ABSENT_DAYS").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "ABSENT_DAYS", "={0:N2}")
        _gridView.Columns("WORK_DAYS").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "WORK_DAYS", "= {0:N2}")
        _gridView.Columns("NET_HOURS").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "NET_HOURS", "={0:N2}")
        ' Captions and visibility are applied only after binding and summaries, because the
        ' columns exist only once dt is bound.
        ConfigureGridColumns()
        AppSettings.ClearGrid(_gridView, "AttendanceReport")
    End Sub


    Private Sub Button_print_Click(sender As System.Object, e As System.EventArgs) Handles Button_print.Click
        ' Only closes the form.
        Me.Close()
    End Sub
    Private Sub _btnRun_Click(sender As System.Object, e As System.EventArgs) Handles _btnRun.Click
        ' The wait form stays up while the queries run and is closed once LoadReportData returns.
        SplashScreenManager.ShowForm(GetType(ProgressWaitForm))
        LoadReportData()
        SplashScreenManager.CloseForm()
    End Sub
    Private Sub dat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dat1.KeyPress, dat2.KeyPress
        ' Chr(13) is Enter. Sending Tab moves focus to the next control, so Enter advances out of
        ' either date picker.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{tab}")
        End If
    End Sub
    Private Sub _menuItemExport_Click(sender As System.Object, e As System.EventArgs) Handles _menuItemExport.Click
        AppSettings.DeleteRecordMsg(_gridView, "EMP_ADD", Me)
    End Sub
    Private Sub _gridView_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles _gridView.KeyDown
        ' F2 renames the focused column's caption, with its field name as the default text.
        ' Cancelling the InputBox returns an empty string, which leaves the caption as it is.
        If e.KeyCode = Keys.F2 Then
            Dim newCaption As String = InputBox("الكود موجود بالفعل او جاري تغيير الكود", "Caption", _gridView.FocusedColumn.FieldName)
            ' The prompt starts with the focused column's field name, and any non-empty reply
            ' becomes that column's caption.
            If newCaption <> "" Then _gridView.FocusedColumn.Caption = newCaption

        End If
    End Sub

    Private Sub _menuItemHidden_Click(sender As System.Object, e As System.EventArgs) Handles _menuItemHidden.Click
    End Sub
End Class

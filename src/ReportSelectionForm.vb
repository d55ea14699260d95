' Lists products for the chosen branch group whose search name contains the typed text, optionally
' recomputes each product's balance up to the chosen date, and passes the grid on to a Crystal
' report or to ListingForm. Load fills the branch lookup and sets the date. Shown, typing in the
' search box and two buttons all rebuild the grid through RefreshGrid, which fills the shared dt
' DataSet, copies it into datagrid and may overwrite the quantity cells. The "stt" numbering is
' recomputed by NumberVisibleRows whenever rows are hidden or shown. The report button copies the
' grid cells into a typed dataset and passes the date as the "tungay" parameter.
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports DevExpress.XtraSplashScreen
Imports System.Math

Public Class ReportSelectionForm
    ''' <summary>
    ''' Holds the product rows from the latest RefreshGrid; it is cleared and refilled on each call,
    ''' and its rows line up with datagrid rows by index.
    ''' </summary>
    Dim dt As DataSet = New DataSet
    ''' <summary>
    ''' Backs the branch combo through its DefaultView; LoadLookup clears it before refilling it.
    ''' </summary>
    Dim resources As DataSet = New DataSet
    ''' <summary>
    ''' Runs every statement here: FillDataSet loads a passed DataSet, and ExecuteScalar results are
    ''' converted with CDbl or Val.
    ''' </summary>
    Dim shuong As DataAccess3 = New DataAccess3
    ''' <summary>
    ''' Scratch text reused for each statement as it is built; only the last one remains afterwards.
    ''' </summary>
    Private query As String
    Private namequery As String

    Public Sub New()
        InitializeComponent()
        ' _exportButton's Click joins _closeButton's, so both buttons rebuild the grid.
        AddHandler _exportButton.Click, AddressOf btnsearch_Click
    End Sub

    ''' <summary>
    ''' Numbers only visible rows 1, 2, 3…; with row 1 of four hidden, rows 0, 2 and 3 get 1, 2 and
    ''' 3, and row 1 keeps its old number.
    ''' </summary>
    Sub NumberVisibleRows()
        Dim dem As Integer = 0
        For i = 0 To datagrid.Rows.Count - 1
            If datagrid.Rows(i).Visible = True Then
                dem += 1
                datagrid.Rows(i).Cells("stt").Value = dem
            End If
        Next
    End Sub
    Sub LoadLookup()
        resources.Clear()
        query = "select * from NhomKho where amThuMat = 0 "
        shuong.FillDataSet(query, resources)
        ' The combo displays nkName while SelectedValue gives nkId, which RefreshGrid uses in its
        ' join.
        _branchCombo.DataSource = resources.Tables(0).DefaultView
        _branchCombo.DisplayMember = "nkName"
        _branchCombo.ValueMember = "nkId"
    End Sub
    Sub RefreshGrid()
        ' The wait form stays up for the rebuild and is closed at the end of this sub.
        SplashScreenManager.ShowForm(GetType(ProgressWaitForm))
        datagrid.Rows.Clear()
        dt.Clear()
        ' With no selection (index -1) or blank text, only Product is filtered; otherwise the join
        ' keeps products linked to the selected nkId. In both cases single quotes in the search
        ' text are doubled, so O'Neil stays inside the literal.
        If _branchCombo.SelectedIndex = -1 Or _branchCombo.Text = "" Then
            query = "select * from Product Where proRelease=" & AppSettings.ClientID & " and amThuMat = 0 and proOpen=0 and nameSearch like '%" & Trim(txtSearch.Text).Replace("'", "''") & "%" & "' order by nameSearch,propid"
        Else
            query = "select * from Product P inner join NhomKhoLKNhomHang N on P.propid = N.nklknhPro Where p.proRelease = '" & AppSettings.ClientID & "' and N.nklknhkho=" & _branchCombo.SelectedValue & " and p.amThuMat = 0 and proOpen=0 and nameSearch like '%" & Trim(txtSearch.Text).Replace("'", "''") & "%" & "' order by nameSearch,propid"
        End If
        shuong.FillDataSet(query, dt)
        ' Each new row gets the current row count as its stt, so rows are numbered 1..n in
        ' nameSearch, propid order.
        For i = 0 To dt.Tables(0).Rows.Count - 1
            datagrid.Rows.Add()
            datagrid.Rows(datagrid.Rows.Count - 1).Cells("stt").Value = datagrid.Rows.Count
            datagrid.Rows(datagrid.Rows.Count - 1).Cells("note").Value = dt.Tables(0).Rows(i).Item("proNote")
            datagrid.Rows(datagrid.Rows.Count - 1).Cells("proId").Value = dt.Tables(0).Rows(i).Item("PropId")
            datagrid.Rows(datagrid.Rows.Count - 1).Cells("gia").Value = dt.Tables(0).Rows(i).Item("proPrice")
            datagrid.Rows(datagrid.Rows.Count - 1).Cells("soluong").Value = dt.Tables(0).Rows(i).Item("phieuNum")
            datagrid.Rows(datagrid.Rows.Count - 1).Cells("xuatkhau").Value = dt.Tables(0).Rows(i).Item("phieXuatDonGiaVND")
            datagrid.Rows(datagrid.Rows.Count - 1).Cells("tenhang").Value = dt.Tables(0).Rows(i).Item("proNameVi")
        Next
        ' The balance pass runs only when the Yes/No box is not answered Yes.
        If MsgBox("", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            For i = 0 To datagrid.Rows.Count - 1
                Dim beginIn As Double = 0
                Dim beginOut As Double = 0
                Dim totalIn As Double = 0
                Dim totalOut As Double = 0
                ' The opening amounts come from two scalar queries built from the role row at
                ' SessionInfo.CurrentRole.SelectedIndex, one keyed by the row's xuatkhau cell and
                ' one by its soluong cell.
                query = "" & AppSettings.RoleData.Tables(0).Rows(SessionInfo.CurrentRole.SelectedIndex).Item("") & "" & datagrid.Rows(i).Cells("xuatkhau").Value
                beginIn = CDbl(shuong.ExecuteScalar(query))
                query = "" & AppSettings.RoleData.Tables(0).Rows(SessionInfo.CurrentRole.SelectedIndex).Item("") & "" & datagrid.Rows(i).Cells("soluong").Value
                beginOut = CDbl(shuong.ExecuteScalar(query))
                Dim groupCode As Object = datagrid.Rows(i).Cells("").Value
                ' Codes in this set add two further pairs of period queries. Other codes add one
                ' pair. Each period runs from AppSettings.YearStartDate to _datePicker.Value,
                ' formatted with AppSettings.DateFormat.
                If groupCode = 6 OrElse groupCode = 11 OrElse groupCode = 46 OrElse groupCode = 47 OrElse groupCode = 48 OrElse groupCode = 49 OrElse groupCode = 50 OrElse groupCode = 51 Then
                    query = "" & AppSettings.DatabaseName & "" & datagrid.Rows(i).Cells("xuatkhau").Value & "" & Format(AppSettings.YearStartDate, AppSettings.DateFormat) & "" & Format(_datePicker.Value, AppSettings.DateFormat) & ""
                    totalIn = CDbl(Format(Val(shuong.ExecuteScalar(query)), "")) + beginIn
                    query = "" & AppSettings.DatabaseName & "" & datagrid.Rows(i).Cells("xuatkhau").Value & "" & Format(AppSettings.YearStartDate, AppSettings.DateFormat) & "" & Format(_datePicker.Value, AppSettings.DateFormat) & ""
                    totalOut = CDbl(Format(Val(shuong.ExecuteScalar(query)), "")) + beginOut
                    query = "" & AppSettings.DatabaseName & "" & datagrid.Rows(i).Cells("soluong").Value & "" & Format(AppSettings.YearStartDate, AppSettings.DateFormat) & "" & Format(_datePicker.Value, AppSettings.DateFormat) & ""
                    totalIn = CDbl(Format(Val(shuong.ExecuteScalar(query)), "")) + totalIn
                    query = "" & AppSettings.DatabaseName & "" & datagrid.Rows(i).Cells("xuatkhau").Value & "" & Format(AppSettings.YearStartDate, AppSettings.DateFormat) & "" & Format(_datePicker.Value, AppSettings.DateFormat) & ""
                    totalOut = CDbl(Format(Val(shuong.ExecuteScalar(query)), "")) + totalOut
                Else
                    query = "" & datagrid.Rows(i).Cells("xuatkhau").Value & "" & Format(AppSettings.YearStartDate, AppSettings.DateFormat) & "" & Format(_datePicker.Value, AppSettings.DateFormat) & ""
                    totalIn = CDbl(Format(Val(shuong.ExecuteScalar(query)), "")) + beginIn
                    query = "" & datagrid.Rows(i).Cells("xuatkhau").Value & "" & Format(AppSettings.YearStartDate, AppSettings.DateFormat) & "" & Format(_datePicker.Value, AppSettings.DateFormat) & ""
                    totalOut = CDbl(Format(Val(shuong.ExecuteScalar(query)), "")) + beginOut
                End If
                ' Only the net side is written. With in 10 and out 4, soluong becomes 6. With in 3
                ' and out 5, donvi gets 2 and soluong keeps its loaded value. Equal totals set
                ' soluong to 0, and the row's visibility follows cbbangxac.
                If totalIn > totalOut Then
                    totalIn = CDbl(Format(totalIn - totalOut, ""))
                    datagrid.Rows(i).Cells("soluong").Value = totalIn
                    datagrid.Rows(i).Cells("giatri").Value = ""
                ElseIf totalOut > totalIn Then
                    totalOut = CDbl(Format(totalOut - totalIn, ""))
                    datagrid.Rows(i).Cells("donvi").Value = totalOut
                    datagrid.Rows(i).Cells("giatri").Value = ""
                ElseIf totalIn = totalOut Then
                    datagrid.Rows(i).Cells("soluong").Value = 0
                    datagrid.Rows(i).Cells("giatri").Value = ""
                    datagrid.Rows(i).Visible = cbbangxac.Checked
                End If
            Next
            ' Renumbering is needed because balanced rows may have just been hidden.
            NumberVisibleRows()
        End If
        SplashScreenManager.CloseForm()
    End Sub
    ''' <summary>
    ''' Runs on Load. Binding a DataSource selects the first item, so the selection is reset to -1,
    ''' and the first RefreshGrid (from Shown, which follows Load) uses the unjoined query.
    ''' </summary>
    Private Sub btnrefesh_Click(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        _datePicker.Value = AppSettings.InitYear
        Call LoadLookup()
        _branchCombo.SelectedIndex = -1
    End Sub
    Private Sub tennombang_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        txtSearch.Focus()
        Call RefreshGrid()
    End Sub

    ''' <summary>
    ''' Opens the list on entry; if text was typed but no item is selected, the first entry is
    ''' chosen.
    ''' </summary>
    Private Sub cbkho_Enter(sender As Object, e As System.EventArgs) Handles _branchCombo.Enter
        sender.DroppedDown = True
        If sender.Text.Length > 0 And sender.SelectedIndex = -1 Then
            sender.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Every text change reruns the full query and, unless declined, the per-row balance queries.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSearch.TextChanged
        Call RefreshGrid()
    End Sub

    Private Sub btnsearch_Click(sender As System.Object, e As System.EventArgs) Handles _closeButton.Click
        Call RefreshGrid()
    End Sub
    ''' <summary>
    ''' Copies every grid row, hidden ones included, into both tables at the same index. On a new
    ''' TypedDataSet, Rows(i) is the row just added.
    ''' </summary>
    Private Sub bangkho_Click(sender As System.Object, e As System.EventArgs) Handles btndeleteall.Click
        Dim ctk As New TypedDataSet()
        Dim sodong As Integer = datagrid.Rows.Count - 1
        For i = 0 To sodong
            ctk.Tables("database").Rows.Add()
            ctk.Tables("reduceInput").Rows.Add()
            ctk.Tables("database").Rows(i).Item("proId") = datagrid.Rows(i).Cells("proId").Value
            ctk.Tables("reduceInput").Rows(i).Item("proNameVi") = datagrid.Rows(i).Cells("tenhang").Value
            ctk.Tables("reduceInput").Rows(i).Item("rd_current_soluong") = datagrid.Rows(i).Cells("soluong").Value
            ctk.Tables("database").Rows(i).Item("donvi") = datagrid.Rows(i).Cells("donvi").Value
            ctk.Tables("reduceInput").Rows(i).Item("giatri") = datagrid.Rows(i).Cells("giatri").Value
        Next
        Dim rp As ReportDocument = New ReportDocument()
        ' Drops the last nine characters of StartupPath before appending the report path; a path
        ' ending in "\bin\Debug" loses "bin\Debug".
        rp.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\YearClosing\productRecday.rpt")
        rp.SetDataSource(ctk)
        ' The "tungay" parameter gets exactly one discrete value, the picker date: current values
        ' are cleared before it is added and applied.
        Dim pvs As New ParameterValues
        Dim pdv As New ParameterDiscreteValue
        pdv.Value = _datePicker.Value
        Dim pf As ParameterFieldDefinition
        pf = rp.DataDefinition.ParameterFields("tungay")
        pvs = pf.CurrentValues
        pvs.Clear()
        pvs.Add(pdv)
        pf.ApplyCurrentValues(pvs)
        ' Uses the default ReportConfig instance, so the viewer reuses one form.
        ReportConfig.CrystalReportViewer1.ReportSource = rp
        ReportConfig.CrystalReportViewer1.Refresh()
        ReportConfig.Show()
    End Sub

    Private Sub btnthoat_Click(sender As System.Object, e As System.EventArgs) Handles _printButton.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens ListingForm as an MDI child of SessionInfo only for rows whose soluong is above 0;
    ''' reduceProductCode is set before the form is shown.
    ''' </summary>
    Private Sub datagrid_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles datagrid.CellDoubleClick
        If datagrid.CurrentRow.Cells("soluong").Value > 0 Then
            AppSettings.reduceProductCode = "database"
            ListingForm.MdiParent = SessionInfo
            ListingForm.Show()
            ListingForm.Activate()
        End If
    End Sub
    ''' <summary>
    ''' Needs at least one row, since Rows(0) throws on an empty grid. Setting Selected does not
    ''' move CurrentRow, so the test reads whatever row is current.
    ''' </summary>
    Private Sub btndeleteall_Click(sender As System.Object, e As System.EventArgs) Handles btnhuy.Click
        datagrid.Focus()
        datagrid.Rows(0).Selected = True
        If datagrid.CurrentRow.Cells("xuatkhau").Value > 0 Then
            AppSettings.reduceProductCode = "reduceInput"
            ListingForm.MdiParent = SessionInfo
            ListingForm.Show()
            ListingForm.Activate()
        End If
    End Sub
    ''' <summary>
    ''' Applies to zero-quantity rows the same visibility rule RefreshGrid uses for balanced rows,
    ''' then renumbers.
    ''' </summary>
    Private Sub cbbangxac_CheckedChanged(sender As Object, e As System.EventArgs) Handles cbbangxac.CheckedChanged
        For i = 0 To datagrid.Rows.Count - 1
            If datagrid.Rows(i).Cells("soluong").Value = 0 Then
                datagrid.Rows(i).Visible = cbbangxac.Checked
            End If
        Next
        Call NumberVisibleRows()
    End Sub

    ''' <summary>
    ''' Sets "chon" on every row, hidden rows included.
    ''' </summary>
    Private Sub cbbanghuy_CheckedChanged(sender As Object, e As System.EventArgs) Handles cbbanghuy.CheckedChanged
        For i = 0 To datagrid.Rows.Count - 1
            datagrid.Rows(i).Cells("chon").Value = cbbanghuy.Checked
        Next
    End Sub
End Class

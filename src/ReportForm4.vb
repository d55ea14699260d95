''' <summary>
''' Drives a report screen with header, middle, top and bottom sections plus a right-hand totals
''' panel, each with its own pair of date pickers. In the four sections, changing a date reloads
''' that section's grids; so does picking a period that moves a date. A grid is loaded by building
''' query text from the dates and passing it with a DataSet to objclsCommand.FillDataSet, while
''' single figures come back as text from objclsCommand.byob. The middle and top sections are
''' master-detail: the second grid reads the current row of the first and is loaded only on key-up
''' in the first grid. Double-clicking the right subtotal box shows matching rows in a Crystal
''' report on the ReportConfig form.
''' </summary>
Public Class ReportForm4
    Dim dsClass As New DataSet
    Dim dsBagage As New DataSet
    Dim dsSeat As New DataSet
    Dim dsExpense As New DataSet
    Dim dsRoyalty As New DataSet
    Dim dsRevenue As New DataSet
    Dim dsCarDelivery As New DataSet
    Dim dsCarRevenue As New DataSet
    Dim dsinf As New DataSet
    Dim dsTrip As New DataSet
    Dim dsRoute As New DataSet
    Dim dsDetail As New DataSet

    ''' <summary>
    ''' Every grid query and single-value lookup on the form goes through this one DataAccess3
    ''' instance.
    ''' </summary>
    Dim objclsCommand As New DataAccess3
    ''' <summary>
    ''' Shared scratch text for queries. Each method assigns it before use, so nothing from one call
    ''' carries into the next.
    ''' </summary>
    Dim strsqlqurey As String

    ''' <summary>
    ''' fromate and fields are set only during load, and only when AppSettings.bwbe is "update".
    ''' Otherwise they stay Nothing.
    ''' </summary>
    Dim fromate As String
    Dim fields As String
    Dim criteria As String
    ''' <summary>
    ''' The bottom grid's DataSet.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Holds the report document now shown in the viewer, so the next double-click can close and
    ''' dispose it once the viewer has moved on.
    ''' </summary>
    Dim lastReport As CrystalDecisions.CrystalReports.Engine.ReportDocument

    Public Sub LoadMiddleLeftGrid()
        ' Each loader clears its own DataSet before refilling it, so no rows from the previous
        ' date range are left in it when FillDataSet runs.
        dsSeat.Clear()
        strsqlqurey = "" & Format(MiddleStartDate.Value, "") & "" & Format(MiddleEndDate.Value, "") & ""
        objclsCommand.FillDataSet(strsqlqurey, dsSeat)
        ' FillDataSet must leave at least one table in dsSeat. Otherwise Tables(0) throws before the grid
        ' is bound.
        MiddleLeftGrid.DataSource = dsSeat.Tables(0).DefaultView
        MiddleLeftGrid.Columns("").Visible = False
        MiddleLeftGrid.Columns("").HeaderText = ""
        MiddleLeftGrid.Columns("").HeaderText = ""
        MiddleLeftGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' AutoResizeColumns sizes the columns once to the rows just bound, and the AllCells mode
        ' keeps them sized as the content changes.
        MiddleLeftGrid.AutoResizeColumns()
        MiddleLeftGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub

    Public Sub LoadReceiptsGrid()
        dsExpense.Clear()
        ' Reads a cell of MiddleLeftGrid's current row, so that grid must have a current row. The
        ' shown caller, MiddleLeftGrid_KeyUp, checks Rows.Count first.
        strsqlqurey = "" & MiddleLeftGrid.CurrentRow.Cells("").Value & "" & Format(MiddleStartDate.Value, "") & "" & Format(MiddleEndDate.Value, "") & ""
        objclsCommand.FillDataSet(strsqlqurey, dsExpense)
        MiddleRightGrid.DataSource = dsExpense.Tables(0).DefaultView
        MiddleRightGrid.Columns("").Visible = False
        MiddleRightGrid.Columns("").Visible = False
        MiddleRightGrid.Columns("").Visible = False
        MiddleRightGrid.Columns("").Visible = False
        MiddleRightGrid.Columns("").Visible = False
        MiddleRightGrid.Columns("").HeaderText = ""
        MiddleRightGrid.Columns("").HeaderText = ""
        MiddleRightGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        MiddleRightGrid.AutoResizeColumns()
        MiddleRightGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub

    Public Sub LoadTopLeftGrid()
        dsRoyalty.Clear()
        ' The end date goes into the text before the start date, the reverse of the middle
        ' section's order.
        strsqlqurey = "" & Format(TopEndDate.Value, "") & "" & Format(TopStartDate.Value, "") & ""
        objclsCommand.FillDataSet(strsqlqurey, dsRoyalty)
        dgwdriver.DataSource = dsRoyalty.Tables(0).DefaultView
        dgwdriver.Columns("").Visible = False
        dgwdriver.Columns("").HeaderText = ""
        dgwdriver.Columns("").HeaderText = ""
        dgwdriver.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgwdriver.AutoResizeColumns()
        dgwdriver.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub

    Public Sub LoadTopMiddleGrid()
        dsRevenue.Clear()
        ' Like LoadReceiptsGrid, this depends on the current row of the left grid, here dgwdriver,
        ' and runs from dgwdriver_KeyUp.
        strsqlqurey = "" & dgwdriver.CurrentRow.Cells("").Value & "" & Format(TopEndDate.Value, "") & "" & Format(TopStartDate.Value, "") & ""
        objclsCommand.FillDataSet(strsqlqurey, dsRevenue)
        dgwwagondriver.DataSource = dsRevenue.Tables(0).DefaultView
        dgwwagondriver.Columns("").Visible = False
        dgwwagondriver.Columns("").Visible = False
        dgwwagondriver.Columns("").Visible = False
        dgwwagondriver.Columns("").Visible = False
        dgwwagondriver.Columns("").Visible = False
        dgwwagondriver.Columns("").HeaderText = ""
        dgwwagondriver.Columns("").HeaderText = ""
        dgwwagondriver.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgwwagondriver.AutoResizeColumns()
        dgwwagondriver.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub

    Public Sub LoadBottomGrid()
        ds.Clear()
        strsqlqurey = "" & Format(BottomDateThree.Value, "") & "" & Format(BottomEndDate.Value, "") & ""
        objclsCommand.FillDataSet(strsqlqurey, ds)
        BottomGrid.DataSource = ds.Tables(0).DefaultView
        BottomGrid.Columns("").Visible = False
        BottomGrid.Columns("").Visible = False
        BottomGrid.Columns("").Visible = False
        BottomGrid.Columns("").Visible = False
        BottomGrid.Columns("").Visible = False
        BottomGrid.Columns("").Visible = False
        BottomGrid.AutoResizeColumns()
        BottomGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub

    Public Sub LoadHeaderGrid()
        dsCarDelivery.Clear()
        ' txtStn acts as the header's start date and HeaderEndDate as its end. The grid query and
        ' the two totals below use the same pair.
        strsqlqurey = "" & Format(txtStn.Value, "") & "" & Format(HeaderEndDate.Value, "") & ""
        objclsCommand.FillDataSet(strsqlqurey, dsCarDelivery)
        dgwwagon.DataSource = dsCarDelivery.Tables(0).DefaultView
        dgwwagon.Columns("").HeaderText = ""
        dgwwagon.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgwwagon.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgwwagon.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgwwagon.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgwwagon.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgwwagon.Columns("").HeaderText = ""
        dgwwagon.Columns("").HeaderText = ""
        dgwwagon.Columns("").HeaderText = ""
        dgwwagon.Columns("").HeaderText = ""
        dgwwagon.Columns("").HeaderText = ""
        ' The totals use the AppSettings.SqlDateFormat date format, while the grid query uses its own. byob
        ' returns the text shown in the box.
        strsqlqurey = "" & Format(txtStn.Value, AppSettings.SqlDateFormat) & "" & Format(HeaderEndDate.Value, AppSettings.SqlDateFormat) & ""
        HeaderTextBoxTwo.Text = objclsCommand.byob(strsqlqurey)
        strsqlqurey = "" & Format(txtStn.Value, AppSettings.SqlDateFormat) & "" & Format(HeaderEndDate.Value, AppSettings.SqlDateFormat) & ""
        txtTunTons.Text = objclsCommand.byob(strsqlqurey)
        dgwwagon.AutoResizeColumns()
        dgwwagon.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub

    Public Sub LoadHeaderLeftGrid()
        dsCarRevenue.Clear()
        strsqlqurey = "" & Format(txtStn.Value, "") & "" & Format(HeaderEndDate.Value, "") & ""
        objclsCommand.FillDataSet(strsqlqurey, dsCarRevenue)
        HeaderLeftGrid.DataSource = dsCarRevenue.Tables(0).DefaultView
        HeaderLeftGrid.Columns("").Visible = False
        HeaderLeftGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        HeaderLeftGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        HeaderLeftGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        HeaderLeftGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        HeaderLeftGrid.Columns("").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        HeaderLeftGrid.Columns("").HeaderText = ""
        HeaderLeftGrid.Columns("").HeaderText = ""
        HeaderLeftGrid.Columns("").HeaderText = ""
        HeaderLeftGrid.Columns("").HeaderText = ""
        HeaderLeftGrid.Columns("").HeaderText = ""
        HeaderLeftGrid.AutoResizeColumns()
        HeaderLeftGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub

    Public Sub UpdateTotals()
        ' Four byob lookups over the RightDateTwo to RightDateOne range fill four boxes, and two
        ' of the boxes are then summed in pairs.
        strsqlqurey = "" & Format(RightDateTwo.Value, AppSettings.SqlDateFormat) & "" & Format(RightDateOne.Value, AppSettings.SqlDateFormat) & ""
        RightSubtotalTextBox.Text = objclsCommand.byob(strsqlqurey)
        strsqlqurey = "" & Format(RightDateTwo.Value, AppSettings.SqlDateFormat) & "" & Format(RightDateOne.Value, AppSettings.SqlDateFormat) & ""
        RightTaxTextBox.Text = objclsCommand.byob(strsqlqurey)
        ' Val reads the leading number of the text and gives 0 for blank or non-numeric text, so
        ' "120.5" and "30" give 150.5. The sum must come after both boxes above are filled.
        txtEnginesTransfers.Text = Val(RightSubtotalTextBox.Text) + Val(RightTaxTextBox.Text)
        strsqlqurey = "" & Format(RightDateTwo.Value, AppSettings.SqlDateFormat) & "" & Format(RightDateOne.Value, AppSettings.SqlDateFormat) & ""
        RightPaidTextBox.Text = objclsCommand.byob(strsqlqurey)
        strsqlqurey = "" & Format(RightDateTwo.Value, AppSettings.SqlDateFormat) & "" & Format(RightDateOne.Value, AppSettings.SqlDateFormat) & ""
        txtDriftBalance.Text = objclsCommand.byob(strsqlqurey)
        ' The same pairing for the paid and balance figures, again read back from the boxes just
        ' filled.
        txtDriftChanges.Text = Val(RightPaidTextBox.Text) + Val(txtDriftBalance.Text)
    End Sub

    Private Sub ReportForm4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Moving a period box to index 0 raises its SelectedIndexChanged handler. That handler may
        ' move a date and so reload that section's grid through the date's ValueChanged handler.
        HeaderPeriodBox.SelectedIndex = 0
        MiddlePeriodBox.SelectedIndex = 0
        TopPeriodBox.SelectedIndex = 0
        BottomPeriodBox.SelectedIndex = 0

        ' These calls load every section even if no date moved above. The detail grids,
        ' MiddleRightGrid and dgwwagondriver, stay empty until key-up in their left grids.
        LoadHeaderLeftGrid()
        LoadHeaderGrid()
        LoadMiddleLeftGrid()
        LoadTopLeftGrid()
        LoadBottomGrid()
        UpdateTotals()
        If AppSettings.bwbe = "update" Then
            fromate = objclsCommand.byob("customer")
            fields = objclsCommand.byob("authorised")
        End If
    End Sub

    Private Sub MiddleLeftGrid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MiddleLeftGrid.KeyDown, MiddleRightGrid.KeyDown
    End Sub

    Private Sub dgwdriver_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgwdriver.KeyDown, dgwwagondriver.KeyDown
    End Sub

    Private Sub dgwroyalty_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgwwagon.KeyDown, HeaderLeftGrid.KeyDown
    End Sub

    Private Sub fillroyalty(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoadMiddleLeftGrid()
    End Sub

    ''' <summary>
    ''' A change to either header date reloads both header grids, left grid first.
    ''' </summary>
    Private Sub fillroute2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStn.ValueChanged, HeaderEndDate.ValueChanged
        LoadHeaderLeftGrid()
        LoadHeaderGrid()
    End Sub

    Private Sub filldetail3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeaderPeriodBox.SelectedIndexChanged
        ' "Today" sets the end equal to the start, and the other periods move the start back from
        ' the end. With the end on the 20th, "Last 7 Days" sets the start to the 13th and "Daily"
        ' to the 17th. Texts must match exactly, and any other text leaves both dates as they are.
        ' A changed date raises ValueChanged, which reloads through fillroute2.
        Dim name3 As String = Me.HeaderPeriodBox.Text
        If name3 = "Today" Then
            HeaderEndDate.Value = Me.txtStn.Value
        End If
        If name3 = "Daily" Then
            txtStn.Value = Me.HeaderEndDate.Value.AddDays(-3)
        End If
        If name3 = "Last 7 Days" Then
            txtStn.Value = Me.HeaderEndDate.Value.AddDays(-7)
        End If
        If name3 = "Last 15 Days" Then
            txtStn.Value = Me.HeaderEndDate.Value.AddDays(-15)
        End If
        If name3 = "Last 30 Days" Then
            txtStn.Value = Me.HeaderEndDate.Value.AddDays(-30)
        End If
    End Sub

    Private Sub fillroute(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BottomDateThree.ValueChanged, BottomEndDate.ValueChanged
        LoadBottomGrid()
    End Sub

    Private Sub filldetail2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BottomPeriodBox.SelectedIndexChanged
        ' Here the end moves forward from BottomDateThree. With a start on the 1st, "Last 15 Days"
        ' gives an end on the 16th, and the change reloads the bottom grid through fillroute.
        Dim name2 As String = Me.BottomPeriodBox.Text
        If name2 = "Today" Then
            BottomEndDate.Value = Me.BottomDateThree.Value
        End If
        If name2 = "Daily" Then
            BottomEndDate.Value = Me.BottomDateThree.Value.AddDays(3)
        End If
        If name2 = "Last 7 Days" Then
            BottomEndDate.Value = Me.BottomDateThree.Value.AddDays(7)
        End If
        If name2 = "Last 15 Days" Then
            BottomEndDate.Value = Me.BottomDateThree.Value.AddDays(15)
        End If
        If name2 = "Last 30 Days" Then
            BottomEndDate.Value = Me.BottomDateThree.Value.AddDays(30)
        End If
    End Sub

    ''' <summary>
    ''' Only dgwdriver is reloaded here. dgwwagondriver keeps rows from the earlier range until the
    ''' next key-up in dgwdriver.
    ''' </summary>
    Private Sub fillroute3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopStartDate.ValueChanged, TopEndDate.ValueChanged
        LoadTopLeftGrid()
    End Sub

    Private Sub fillroute4(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopPeriodBox.SelectedIndexChanged
        ' TopStartDate is set forward from TopEndDate. With TopEndDate on the 10th, "Last 7 Days"
        ' sets TopStartDate to the 17th, and "Today" makes the two equal. The change reloads
        ' dgwdriver through fillroute3.
        Dim name1 As String = Me.TopPeriodBox.Text
        If name1 = "Today" Then
            TopStartDate.Value = Me.TopEndDate.Value
        End If
        If name1 = "Daily" Then
            TopStartDate.Value = Me.TopEndDate.Value.AddDays(3)
        End If
        If name1 = "Last 7 Days" Then
            TopStartDate.Value = Me.TopEndDate.Value.AddDays(7)
        End If
        If name1 = "Last 15 Days" Then
            TopStartDate.Value = Me.TopEndDate.Value.AddDays(15)
        End If
        If name1 = "Last 30 Days" Then
            TopStartDate.Value = Me.TopEndDate.Value.AddDays(30)
        End If
    End Sub

    ''' <summary>
    ''' Only the left grid reloads. MiddleRightGrid keeps receipts of the earlier range until the
    ''' next key-up in MiddleLeftGrid.
    ''' </summary>
    Private Sub cbosalesman_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MiddleStartDate.ValueChanged, MiddleEndDate.ValueChanged
        LoadMiddleLeftGrid()
    End Sub

    Private Sub filldetail1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MiddlePeriodBox.SelectedIndexChanged
        ' MiddleEndDate is set that many days after MiddleStartDate. A start on the 5th with "Last
        ' 30 Days" gives an end 30 days later, and "Daily" gives the 8th.
        Dim name4 As String = Me.MiddlePeriodBox.Text
        If name4 = "Today" Then
            MiddleEndDate.Value = Me.MiddleStartDate.Value
        End If
        If name4 = "Daily" Then
            MiddleEndDate.Value = Me.MiddleStartDate.Value.AddDays(3)
        End If
        If name4 = "Last 7 Days" Then
            MiddleEndDate.Value = Me.MiddleStartDate.Value.AddDays(7)
        End If
        If name4 = "Last 15 Days" Then
            MiddleEndDate.Value = Me.MiddleStartDate.Value.AddDays(15)
        End If
        If name4 = "Last 30 Days" Then
            MiddleEndDate.Value = Me.MiddleStartDate.Value.AddDays(30)
        End If
    End Sub

    Private Sub txtStn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTunTons.KeyPress, HeaderTextBoxTwo.KeyPress, txtStn.KeyPress,
        HeaderEndDate.KeyPress, HeaderPeriodBox.KeyPress, MiddlePeriodBox.KeyPress, MiddleTextBoxOne.KeyPress, MiddleStartDate.KeyPress, MiddleEndDate.KeyPress,
        TopTextBox.KeyPress, TopPeriodBox.KeyPress, TopStartDate.KeyPress, TopEndDate.KeyPress, BottomDateThree.KeyPress, BottomPeriodBox.KeyPress, BottomEndDate.KeyPress
        ' SendKeys sends a Tab, so Enter moves focus to the next control in tab order in any of
        ' the listed inputs.
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub dgwroyalty_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles MiddleLeftGrid.CellClick
    End Sub

    Private Sub MiddleLeftGrid_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MiddleLeftGrid.KeyUp
        ' Runs on key-up, after arrow keys have moved the current row, so the receipts follow the
        ' new selection. The row check stops LoadReceiptsGrid from reading a current row of an
        ' empty grid.
        If MiddleLeftGrid.Rows.Count > 0 Then
            LoadReceiptsGrid()
        End If
    End Sub

    Private Sub dtpBalance_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoadTopLeftGrid()
    End Sub

    Private Sub dgwtriptype_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgwdriver.CellClick
    End Sub

    Private Sub dgwdriver_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgwdriver.KeyUp
        ' Same pattern as MiddleLeftGrid_KeyUp: the detail grid is loaded only when dgwdriver has
        ' rows.
        If dgwdriver.Rows.Count > 0 Then
            LoadTopMiddleGrid()
        End If
    End Sub

    Private Sub EmptyEventHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub fillheader(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoadHeaderGrid()
        LoadHeaderLeftGrid()
    End Sub

    Private Sub fillheader2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoadHeaderGrid()
        LoadHeaderLeftGrid()
    End Sub

    Private Sub filltotals(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UpdateTotals()
    End Sub

    Private Sub expnse(ByVal sender As Object, ByVal e As System.EventArgs) Handles RightSubtotalTextBox.DoubleClick
        Dim dsgrid As New DataSet
        dsgrid.Clear()
        strsqlqurey = "txtStn2" & Format(RightDateTwo.Value, AppSettings.SqlDateFormat) & "txtcBnk" & Format(RightDateOne.Value, AppSettings.SqlDateFormat) & "and ((transactions.tripno=) <> 0"
        ' dsgrid is local to this call. Its rows are only copied into the typed DataSet below.
        objclsCommand.FillDataSet(strsqlqurey, dsgrid)

        Dim objds As New TypedDataSet
        Dim RepDate As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim rptValues As CrystalDecisions.Shared.ParameterValues
        Dim rptDiscreteValue As CrystalDecisions.Shared.ParameterDiscreteValue

        ' Select with no filter returns every row. ImportRow copies each row's values into the
        ' "master" table by column name, and that table is what the report is bound to.
        For Each rowclsclass As DataRow In dsgrid.Tables(0).Select

            objds.Tables("master").ImportRow(rowclsclass)

        Next

        RepDate = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' Drops the last 9 characters of the startup path before appending the report path. For a
        ' startup path of "C:\app\bin\Debug" this gives "C:\app\/report/rep2.rpt". A startup path
        ' shorter than 9 characters makes Strings.Left throw.
        RepDate.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "/report/rep2.rpt")
        RepDate.SetDataSource(objds)
        rptValues = New CrystalDecisions.Shared.ParameterValues
        rptDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue

        rptDiscreteValue.Value = AppSettings.ReportCompName


        Dim rptParameter As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition
        rptParameter = RepDate.DataDefinition.ParameterFields.Item("expenses")
        rptValues = rptParameter.CurrentValues
        ' Existing values are cleared first, so exactly one value, AppSettings.ReportCompName, is applied.
        rptValues.Clear()

        rptValues.Add(rptDiscreteValue)
        rptParameter.ApplyCurrentValues(rptValues)


        ' The viewer gets the new report before the previous one is closed and disposed, so it
        ' never holds a closed document.
        My.Forms.ReportConfig.CrystalViewer.ReportSource = RepDate
        If lastReport IsNot Nothing Then
            lastReport.Close()
            lastReport.Dispose()
        End If
        lastReport = RepDate
        My.Forms.ReportConfig.CrystalViewer.Refresh()
        ' My.Forms.ReportConfig is the default instance, so repeated double-clicks reuse and
        ' re-show the same form.
        My.Forms.ReportConfig.Show()

    End Sub

End Class

Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class DataEntryForm
    Inherits System.Windows.Forms.Form

#Region "Declare Variables"
    ''' <summary>
    ''' Every query in these handlers and report methods goes through this one instance, built when
    ''' the form is constructed.
    ''' </summary>
    Dim dataAccess As New DataAccess3
    ''' <summary>
    ''' Form-level query text that each method overwrites just before passing it to dataAccess, so
    ''' after any call it holds only the last query built there; no method reads a value left by
    ''' another.
    ''' </summary>
    Dim str As String
#End Region

#Region "Controls"
    Friend OrderDatePicker As New System.Windows.Forms.DateTimePicker
    Friend FleetTextBox As New System.Windows.Forms.TextBox
    Friend FleetLabel As New System.Windows.Forms.Label
    Friend BaseAmountTextBox As New System.Windows.Forms.TextBox
    Friend ProductTextBox As New System.Windows.Forms.TextBox
    Friend ProductLabel As New System.Windows.Forms.Label
    Friend TruckTextBox As New System.Windows.Forms.TextBox
    Friend TruckLabel As New System.Windows.Forms.Label
    Friend AgencyNameTextBox As New System.Windows.Forms.TextBox
    Friend AgencyTextBox As New System.Windows.Forms.TextBox
    Friend CustomerTextBox As New System.Windows.Forms.TextBox
    Friend SecondBaseTextBox As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' The four grid fields are declared without New, unlike the boxes and labels, so each holds
    ''' Nothing until it is assigned a grid; every method below that reads one needs that assignment
    ''' to have happened first.
    ''' </summary>
    Friend ItemsGridView As System.Windows.Forms.DataGridView
    Friend ItemsTotalTextBox As New System.Windows.Forms.TextBox
    Friend SecondItemsTotalTextBox As New System.Windows.Forms.TextBox
    Friend GrandTotalTextBox As New System.Windows.Forms.TextBox
    Friend SecondItemsGridView As System.Windows.Forms.DataGridView
    Friend SecondRemainingTextBox As New System.Windows.Forms.TextBox
    Friend RecordsGridView As System.Windows.Forms.DataGridView
    Friend DetailGridView As System.Windows.Forms.DataGridView
#End Region

#Region "Close, CellClick Form"
    ''' <summary>
    ''' Loads the current list row and puts the buttons into the browse state before the permission
    ''' check, so a refused user keeps the loaded record and these button states and never reaches
    ''' EnterViewMode.
    ''' </summary>
    Private Sub OnSelectionChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
        Call LoadSelectedRecord()
        Me.AddButton.Enabled = True
        Me.EditButton.Enabled = True
        Me.DeleteButton.Enabled = True
        Me.SaveButton.Enabled = False
        Me.CancelButton.Enabled = False
        If Not AppSettings.CheckPermission("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        Call EnterViewMode()
    End Sub
    ''' <summary>
    ''' Refreshes the list with the default filter and key 0, the same call the closing handler
    ''' makes.
    ''' </summary>
    Private Sub OnFormLoad2(sender As Object, e As EventArgs)
        Call SaveInvoiceLine(AppSettings.DefaultFilter, 0)
    End Sub
    ''' <summary>
    ''' Cancel is never set on the event arguments, so the list is refreshed and the close goes
    ''' ahead.
    ''' </summary>
    Private Sub OnFormClosing(sender As Object, e As CancelEventArgs)
        Call SaveInvoiceLine(AppSettings.DefaultFilter, 0)
    End Sub
#End Region

#Region "Phím Tắt"
    ''' <summary>
    ''' F1 opens a modal lookup and F2 opens a non-modal edit form, chosen by which box raised the
    ''' event. The lookup or query name is written to shared AppSettings fields before the form is
    ''' shown, because the opened form has no other input from here.
    ''' </summary>
    Private Sub OnKeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                ' Select Case True runs the first Case whose test is True; Is compares references,
                ' so only these exact boxes match and any other sender does nothing.
                Select Case True
                    Case sender Is FleetTextBox
                        AppSettings.LookupQuery = "SelectFleetUpdate"
                        My.Forms.LookupForm.ShowDialog()
                    Case sender Is TruckTextBox
                        AppSettings.LookupQuery = "SelectListCarNormal"
                        My.Forms.LookupForm.ShowDialog()
                    Case sender Is ProductTextBox
                        AppSettings.LookupQuery = "SelectProductUpdate"
                        My.Forms.LookupForm.ShowDialog()
                    Case sender Is CustomerTextBox
                        AppSettings.LookupQuery = "SelectCustomerUpdate1"
                        My.Forms.LookupForm.ShowDialog()
                    Case sender Is AgencyTextBox
                        ' Agency and Quantity use LookupProcedure and their own lookup forms,
                        ' while the other four use LookupQuery with the shared LookupForm.
                        AppSettings.LookupProcedure = "SelectAgencyUpdate"
                        My.Forms.AgencyLookupForm.ShowDialog()
                    Case sender Is QuantityTextBox
                        AppSettings.LookupProcedure = "SP_Get_Driver"
                        My.Forms.DriverLookupForm.ShowDialog()
                End Select
            Case Keys.F2
                Select Case True
                    Case sender Is FleetTextBox
                        AppSettings.IsEditMode = True
                        AppSettings.EditQuery = "SelectFleetUpdate"
                        ' MdiParent is set before Show; Show does not block, so the handler
                        ' returns while EditForm stays open with IsEditMode left True.
                        My.Forms.EditForm.MdiParent = My.Forms.SessionInfo
                        My.Forms.EditForm.Show()
                    Case sender Is TruckTextBox
                        AppSettings.IsEditMode = True
                        AppSettings.EditQuery = "SP_Get_Truck"
                        My.Forms.EditForm.MdiParent = My.Forms.SessionInfo
                        My.Forms.EditForm.Show()
                    Case sender Is ProductTextBox
                        AppSettings.IsEditMode = True
                        AppSettings.EditQuery = "SelectProductUpdate"
                        My.Forms.EditForm.MdiParent = My.Forms.SessionInfo
                        My.Forms.EditForm.Show()
                    Case sender Is CustomerTextBox
                        AppSettings.IsEditMode = True
                        AppSettings.EditQuery = "SelectCustomerUpdate1"
                        My.Forms.EditForm.MdiParent = My.Forms.SessionInfo
                        My.Forms.EditForm.Show()
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Runs the same six lookups as the F1 branch, with the same names for each box.
    ''' </summary>
    Private Sub OnCodeEnter(sender As Object, e As EventArgs)
        Select Case True
            Case sender Is FleetTextBox
                AppSettings.LookupQuery = "SelectFleetUpdate"
                My.Forms.LookupForm.ShowDialog()
            Case sender Is TruckTextBox
                AppSettings.LookupQuery = "SelectListCarNormal"
                My.Forms.LookupForm.ShowDialog()
            Case sender Is ProductTextBox
                AppSettings.LookupQuery = "SelectProductUpdate"
                My.Forms.LookupForm.ShowDialog()
            Case sender Is CustomerTextBox
                AppSettings.LookupQuery = "SelectCustomerUpdate1"
                My.Forms.LookupForm.ShowDialog()
            Case sender Is AgencyTextBox
                AppSettings.LookupProcedure = "SelectAgencyUpdate"
                My.Forms.AgencyLookupForm.ShowDialog()
            Case sender Is QuantityTextBox
                AppSettings.LookupProcedure = "SP_Get_Driver"
                My.Forms.DriverLookupForm.ShowDialog()
        End Select
    End Sub
    ''' <summary>
    ''' Acts only for QuantityTextBox and opens the driver lookup every time it fires for that box.
    ''' </summary>
    Private Sub OnQuantityChanged(sender As System.Object, e As System.EventArgs)
        If sender Is QuantityTextBox = True Then
            AppSettings.LookupProcedure = "SP_Get_Driver"
            My.Forms.DriverLookupForm.ShowDialog()
        Else
            Exit Sub
        End If
    End Sub
#End Region

#Region "KeyPress Check Number and Characters"
    ''' <summary>
    ''' Enter on a non-empty box clears it when the late-bound value is blank, then sends Tab to
    ''' move on. A letter or digit is stored in AppSettings.SearchChar and opens the lookup for that
    ''' box.
    ''' </summary>
    Private Sub OnCodeKeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) And sender.Text <> "" Then
            If Trim(CStr(CallByName(sender, "", CallType.Get))) = "" Then
                sender.Text = ""
            End If
            SendKeys.Send("{Tab}")
        End If
        ' And binds tighter than Or, so each pair tests one range: 65–90, 97–122 or 48–57. For
        ' example "k" is 107 and opens the lookup, while "-" is 45 and matches none.
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 _
        Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 _
        Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            AppSettings.SearchChar = e.KeyChar
            Select Case True
                Case sender Is FleetTextBox
                    AppSettings.LookupQuery = "SelectFleetUpdate"
                    My.Forms.LookupForm.ShowDialog()
                ' A typed character uses SP_Get_Truck for the truck box, while F1 and the focus
                ' handler use SelectListCarNormal.
                Case sender Is TruckTextBox
                    AppSettings.LookupQuery = "SP_Get_Truck"
                    My.Forms.LookupForm.ShowDialog()
                Case sender Is ProductTextBox
                    AppSettings.LookupQuery = "SelectProductUpdate"
                    My.Forms.LookupForm.ShowDialog()
                Case sender Is CustomerTextBox
                    AppSettings.LookupQuery = "SelectCustomerUpdate1"
                    My.Forms.LookupForm.ShowDialog()
                Case sender Is AgencyTextBox
                    AppSettings.LookupProcedure = "SelectAgencyUpdate"
                    My.Forms.AgencyLookupForm.ShowDialog()
                Case sender Is QuantityTextBox
                    AppSettings.LookupProcedure = "SP_Get_Driver"
                    My.Forms.DriverLookupForm.ShowDialog()
            End Select
        End If
    End Sub
    Private Sub OnNumericKeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        ' CBool of a number is False only for zero, so "0" skips the SendKeys call and "12" runs
        ' it; AndAlso stops CDbl from running on non-numeric text.
        If e.KeyChar = ChrW(13) AndAlso IsNumeric(Me.BarcodeTextBox.Text) AndAlso CBool(CDbl(Me.BarcodeTextBox.Text)) Then
            SendKeys.Send("")
        End If
        ' Backspace (8) always passes; any other character that IsNumberKey rejects is replaced
        ' with ChrW(0) in place of the typed one.
        If e.KeyChar <> ChrW(8) AndAlso Not AppSettings.IsNumberKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub
    ''' <summary>
    ''' Enter reloads the record for the key box; LoadRecords clears CodeLabel when nothing matched,
    ''' so focus then stays here.
    ''' </summary>
    Private Sub OnEntryKeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            Call LoadRecords()
            If Me.CodeLabel.Text <> "" Then
                SendKeys.Send("{Tab}")
            End If
        End If
    End Sub
    Private Sub OnNoteKeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("")
        End If
    End Sub
    ''' <summary>
    ''' Backspace leaves before any filtering. The first "." is let through and sets
    ''' _decimalPointUsed; after that, "." is passed to IsNumberKey like any other key.
    ''' </summary>
    Private Sub OnAmountKeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            If Trim(CStr(sender.Text)) = "" Then
                sender.Text = ""
            End If
            SendKeys.Send("")
        End If
        If e.KeyChar = ChrW(8) Then
            Exit Sub
        End If
        ' When the nested late-bound result is False the flag is cleared, so the next "." is
        ' accepted again.
        If Not CallByName(CallByName(sender, "", CallType.Get), "", CallType.Method, "") Then
            _decimalPointUsed = False
        End If
        If e.KeyChar = "."c And Not _decimalPointUsed Then
            _decimalPointUsed = True
            Exit Sub
        End If
        If Not AppSettings.IsNumberKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
        If Not AppSettings.IsNumberKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub
    ''' <summary>
    ''' Every member here is reached by name through CallByName, so a wrong name fails only at run
    ''' time, not at compile time.
    ''' </summary>
    Private Sub ValidateDates(sender As Object, e As EventArgs)
        CallByName(sender, "", CallType.Let, True)
        If CallByName(sender, "", CallType.Get) = -1 And CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get) > 0 Then
            CallByName(sender, "", CallType.Let, 0)
        End If
    End Sub
#End Region

#Region "Load Background"
    ''' <summary>
    ''' Doubles single quotes in the trimmed key before it goes into the query text, so a'b becomes
    ''' a''b, and adds the company id. Only the first result row fills the header fields.
    ''' </summary>
    Public Sub LoadRecords()
        Dim ds As New DataSet
        str = "" & Replace(Trim(Me.KeyTextBox.Text), "'", "''") & "" & AppSettings.CompanyId & ""
        Me.dataAccess.FillDataSet(str, ds)
        ' A row count is never negative, so the ElseIf covers every case the If does not.
        Dim rowCount As Integer = ds.Tables(0).Rows.Count
        If rowCount = 0 Then
            Me.CodeLabel.Text = ""
            MsgBox("", MsgBoxStyle.Information)
        ElseIf rowCount > 0 Then
            ' Each field goes through CStr, which throws on a DBNull value, so every column read
            ' here needs a value in the first row.
            Me.CodeLabel.Text = CStr(ds.Tables(0).Rows(0).Item(""))
            Me.ExpiryDatePicker.Value = CDate(ds.Tables(0).Rows(0).Item(""))
            Me.BinLabel.Text = CStr(ds.Tables(0).Rows(0).Item(""))
            Me.PriceLabel2.Text = CStr(ds.Tables(0).Rows(0).Item(""))
            Me.QuantityTextBox.Text = CStr(ds.Tables(0).Rows(0).Item(""))
            Me.ContactLabel.Text = CStr(ds.Tables(0).Rows(0).Item(""))
            Me.ContactTextBox.Text = CStr(ds.Tables(0).Rows(0).Item(""))
            Me.FleetLabel.Text = CStr(ds.Tables(0).Rows(0).Item(""))
            Me.FleetTextBox.Text = CStr(ds.Tables(0).Rows(0).Item(""))
            Me.ProductLabel.Text = CStr(ds.Tables(0).Rows(0).Item(""))
            Me.ProductTextBox.Text = CStr(ds.Tables(0).Rows(0).Item(""))
            Me.TruckLabel.Text = CStr(ds.Tables(0).Rows(0).Item(""))
            Me.TruckTextBox.Text = CStr(ds.Tables(0).Rows(0).Item(""))
            Me.FaxLabel.Text = CStr(ds.Tables(0).Rows(0).Item(""))
            Me.CustomerTextBox.Text = CStr(ds.Tables(0).Rows(0).Item(""))
            Me.AgencyNameTextBox.Text = CStr(ds.Tables(0).Rows(0).Item(""))
            Me.AgencyTextBox.Text = CStr(ds.Tables(0).Rows(0).Item(""))
            Me.BaseAmountTextBox.Text = CStr(ds.Tables(0).Rows(0).Item(""))
            Me.SecondBaseTextBox.Text = CStr(ds.Tables(0).Rows(0).Item(""))
            Dim detail As New DataSet
            ' CodeLabel was just filled from the result and must hold numeric text, or CDbl throws
            ' before the detail query runs.
            str = "" & CDbl(Me.CodeLabel.Text)
            Me.dataAccess.FillDataSet(str, detail)
            ' ClearGridRows rebuilds the blank rows first; the loop copies only as many rows as
            ' both sides have, so 9 result rows into 6 grid rows copies rows 0–5, and 2 result
            ' rows leave rows 2–5 blank.
            Call ClearGridRows()
            For i As Integer = 0 To Math.Min(detail.Tables(0).Rows.Count, Me.DetailGridView.Rows.Count) - 1
                Me.DetailGridView.Rows(i).Cells("").Value = detail.Tables(0).Rows(i).Item("")
                Me.DetailGridView.Rows(i).Cells("").Value = detail.Tables(0).Rows(i).Item("")
                Me.DetailGridView.Rows(i).Cells("").Value = detail.Tables(0).Rows(i).Item("")
                Me.DetailGridView.Rows(i).Cells("").Value = detail.Tables(0).Rows(i).Item("")
                Me.DetailGridView.Rows(i).Cells("").Value = detail.Tables(0).Rows(i).Item("")
                Me.DetailGridView.Rows(i).Cells("").Value = detail.Tables(0).Rows(i).Item("")
                Me.DetailGridView.Rows(i).Cells("").Value = detail.Tables(0).Rows(i).Item("")
                Me.DetailGridView.Rows(i).Cells("").Value = detail.Tables(0).Rows(i).Item("")
                Me.DetailGridView.Rows(i).Cells("").Value = detail.Tables(0).Rows(i).Item("")
                Me.DetailGridView.Rows(i).Cells("").Value = detail.Tables(0).Rows(i).Item("")
                Me.DetailGridView.Rows(i).Cells("").Value = detail.Tables(0).Rows(i).Item("")
            Next
        End If
        ' Runs after both branches, so the totals are recomputed even when no record was found.
        Call UpdateItemTotals()
        Call UpdateSecondTotals()
    End Sub
    ''' <summary>
    ''' The new-row placeholder has no value, and CDbl(Nothing) is 0, so cells of 100 and 250 plus
    ''' that row give 350. The sum goes to ItemsTotalTextBox and GroupTextBox, and both totals then
    ''' read it.
    ''' </summary>
    Private Sub SumItemAmounts(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim sum As Double = 0
        For i As Integer = 0 To Me.ItemsGridView.Rows.Count - 1
            sum += CDbl(Me.ItemsGridView.Rows(i).Cells("").Value)
        Next
        Me.ItemsTotalTextBox.Text = CStr(sum)
        Me.GroupTextBox.Text = CStr(sum)
        Call UpdateItemTotals()
        Call UpdateSecondTotals()
    End Sub
    ''' <summary>
    ''' Same as SumItemAmounts for the second grid; its sum goes to SecondItemsTotalTextBox and
    ''' RowTextBox.
    ''' </summary>
    Private Sub SumSecondItemAmounts(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim sum As Double = 0
        For i As Integer = 0 To Me.SecondItemsGridView.Rows.Count - 1
            sum += CDbl(Me.SecondItemsGridView.Rows(i).Cells("").Value)
        Next
        Me.SecondItemsTotalTextBox.Text = CStr(sum)
        Me.RowTextBox.Text = CStr(sum)
        Call UpdateItemTotals()
        Call UpdateSecondTotals()
    End Sub
    ''' <summary>
    ''' Checks run in order and the first failure shows a message, moves focus and stops. Nothing is
    ''' written until the category, amount, balance and CountByCode checks have all passed.
    ''' </summary>
    Private Sub SaveEntry(sender As System.Object, e As System.EventArgs)
        If Me.CategoryComboBox.SelectedIndex = -1 Then
            MsgBox("", MsgBoxStyle.Information)
            Me.CategoryComboBox.Focus()
            Exit Sub
        End If
        ' OrElse keeps CDbl from running on non-numeric text: "abc" stops at IsNumeric and "0"
        ' stops at the zero test.
        If Not IsNumeric(Me.AmountTextBox.Text) OrElse CDbl(Me.AmountTextBox.Text) = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Me.AmountTextBox.Focus()
            Exit Sub
        ElseIf Me.CategoryComboBox.SelectedIndex = -1 And CDbl(Me.AmountTextBox.Text) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Me.CategoryComboBox.Focus()
            Exit Sub
        End If
        str = "" & CDbl(Me.AddressLabel.Text)
        ' Replaces BalanceTextBox with the stored balance for AddressLabel, overwriting the figure
        ' UpdateItemTotals puts there.
        Me.BalanceTextBox.Text = CStr(Me.dataAccess.ExecuteScalar(str))
        If AppSettings.FormMode = "Bien_Ban_Hoan_Thanh" Then
            ' Only an amount above the balance is refused: with a balance of 500, 500 passes and
            ' 501 stops.
            If CDbl(Me.AmountTextBox.Text) > CDbl(Me.BalanceTextBox.Text) Then
                MsgBox("", MsgBoxStyle.Information)
                Me.AmountTextBox.Focus()
                Exit Sub
            End If
        End If
        Dim lenhmua As String = ""
        lenhmua = "" & Format(AppSettings.SelectedNumber, "") & "" & Format(AppSettings.SelectedName, "") & ""
        ' A result of 0 stops the save before InsertOrderRecord runs.
        Dim so_dong As Integer = CountByCode("")
        If so_dong = 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' CInt rounds half to even, so an AddressLabel of "12.5" becomes 12 and "13.5" becomes 14.
        Call InsertOrderRecord(CInt(CDbl(Me.AddressLabel.Text)), so_dong, Me.BarcodeTextBox.Text, lenhmua, Me.OrderDatePicker.Text)
        MsgBox("", MsgBoxStyle.Information)
        Me.AmountTextBox.Clear()
        Me.FilterTextBox.Clear()
        ' Refreshes with the saved record's key, where the load and close handlers pass 0.
        Call SaveInvoiceLine(AppSettings.DefaultFilter, CInt(CDbl(Me.AddressLabel.Text)))
        Me.RecordsGridView.Focus()
        ' Rows(0) needs the refreshed list to have at least one row; an empty grid throws here.
        Me.RecordsGridView.Rows(0).Selected = True
        Call LoadSelectedRecord()
    End Sub
#End Region

#Region "Totals"
    ''' <summary>
    ''' BinTextBox = base + item total; the grand total = that + second item total, formatted with
    ''' NumberFormat; BalanceTextBox = grand total − discount. With 1000, 200, 300 and 50 this gives
    ''' 1200, 1500 and 1450. The formatted total is read back by CDbl, so NumberFormat must produce
    ''' text CDbl can parse.
    ''' </summary>
    Public Sub UpdateItemTotals()
        Me.BinTextBox.Text = CStr(CDbl(Me.BaseAmountTextBox.Text) + CDbl(Me.ItemsTotalTextBox.Text))
        Me.GrandTotalTextBox.Text = Format(CDbl(Me.BinTextBox.Text) + CDbl(Me.SecondItemsTotalTextBox.Text), AppSettings.NumberFormat)
        Me.BalanceTextBox.Text = CStr(CDbl(Me.GrandTotalTextBox.Text) - CDbl(Me.DiscountTextBox.Text))
    End Sub
    ''' <summary>
    ''' Same chain for the second side: BatchTextBox = second base + GroupTextBox, ColumnTextBox =
    ''' that + RowTextBox, remaining = that − CodeTextBox. With 400, 350, 100 and 50 it gives 750,
    ''' 850 and 800.
    ''' </summary>
    Public Sub UpdateSecondTotals()
        Me.BatchTextBox.Text = CStr(CDbl(Me.SecondBaseTextBox.Text) + CDbl(Me.GroupTextBox.Text))
        Me.ColumnTextBox.Text = Format(CDbl(Me.BatchTextBox.Text) + CDbl(Me.RowTextBox.Text), AppSettings.NumberFormat)
        Me.SecondRemainingTextBox.Text = CStr(CDbl(Me.ColumnTextBox.Text) - CDbl(Me.CodeTextBox.Text))
    End Sub
#End Region

#Region "Reports"
    ''' <summary>
    ''' TryCast gives Nothing when the viewer holds no ReportDocument, so a first call does nothing.
    ''' Otherwise the old document is closed and disposed before its replacement is assigned.
    ''' </summary>
    Private Sub ReleaseViewerReport()
        Dim previous As ReportDocument = TryCast(My.Forms.ReportConfig.ReportViewer.ReportSource, ReportDocument)
        If previous IsNot Nothing Then
            previous.Close()
            previous.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Fills a new typed dataset from a header query on id and a detail query on TruckLabel and id,
    ''' loads the report file, sets one parameter, and then shows the shared report viewer.
    ''' </summary>
    Public Sub ShowInvoiceReport(id As Integer, reportFile As String)
        Dim headerData As New DataSet
        Dim detailData As New DataSet
        str = "" & id
        Me.dataAccess.FillDataSet(str, headerData)
        str = "" & CDbl(Me.TruckLabel.Text) & "" & id
        Me.dataAccess.FillDataSet(str, detailData)
        Dim reportData As New TypedDataSet
        ' Values are copied by column position, so the query's column order must match the typed
        ' table's. Row i is addressed right after Rows.Add, which holds only while the target
        ' table starts empty.
        For i As Integer = 0 To headerData.Tables(0).Rows.Count - 1
            reportData.Tables("").Rows.Add()
            For j As Integer = 0 To headerData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(i)(j) = headerData.Tables(0).Rows(i)(j)
            Next
        Next
        For i As Integer = 0 To detailData.Tables(0).Rows.Count - 1
            reportData.Tables("").Rows.Add()
            For j As Integer = 0 To detailData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(i)(j) = detailData.Tables(0).Rows(i)(j)
            Next
        Next
        Dim report As New ReportDocument
        ' Drops the last nine characters of the startup folder, so a 16-character path ending in
        ' \bin\Debug keeps its first 7 characters, up to the trailing backslash. A path shorter
        ' than nine characters makes Left throw.
        report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportFile)
        report.SetDataSource(reportData)
        Dim paramValues As New ParameterValues
        Dim discreteValue As New ParameterDiscreteValue
        discreteValue.Value = AppSettings.CompanyName
        Dim paramField As ParameterFieldDefinition = report.DataDefinition.ParameterFields("")
        ' The field's current values are cleared before the company name is added, so exactly one
        ' value is applied.
        paramValues = paramField.CurrentValues
        paramValues.Clear()
        paramValues.Add(discreteValue)
        paramField.ApplyCurrentValues(paramValues)
        ' The old document is released only after the new one is loaded and filled, just before
        ' the viewer switches to it.
        Call ReleaseViewerReport()
        My.Forms.ReportConfig.ReportViewer.ReportSource = report
        My.Forms.ReportConfig.ReportViewer.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub
    ''' <summary>
    ''' Same steps as ShowInvoiceReport, but the detail query is keyed on FaxLabel and no report
    ''' parameter is set.
    ''' </summary>
    Public Sub ShowSummaryReport(id As Integer, reportFile As String)
        Dim headerData As New DataSet
        Dim detailData As New DataSet
        str = "" & id
        Me.dataAccess.FillDataSet(str, headerData)
        str = "" & CDbl(Me.FaxLabel.Text) & "" & id
        Me.dataAccess.FillDataSet(str, detailData)
        Dim reportData As New TypedDataSet
        For i As Integer = 0 To headerData.Tables(0).Rows.Count - 1
            reportData.Tables("").Rows.Add()
            For j As Integer = 0 To headerData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(i)(j) = headerData.Tables(0).Rows(i)(j)
            Next
        Next
        For i As Integer = 0 To detailData.Tables(0).Rows.Count - 1
            reportData.Tables("").Rows.Add()
            For j As Integer = 0 To detailData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(i)(j) = detailData.Tables(0).Rows(i)(j)
            Next
        Next
        Dim report As New ReportDocument
        report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportFile)
        report.SetDataSource(reportData)
        Call ReleaseViewerReport()
        My.Forms.ReportConfig.ReportViewer.ReportSource = report
        My.Forms.ReportConfig.ReportViewer.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub
    ''' <summary>
    ''' Runs three queries, for the header, the TruckLabel detail and the FaxLabel detail, each
    ''' keyed on id, and copies all three into one typed dataset before showing the report.
    ''' </summary>
    Public Sub ShowFullReport(id As Integer, reportFile As String)
        Dim headerData As New DataSet
        Dim truckData As New DataSet
        Dim faxData As New DataSet
        str = "" & id
        Me.dataAccess.FillDataSet(str, headerData)
        str = "" & CDbl(Me.TruckLabel.Text) & "" & id
        Me.dataAccess.FillDataSet(str, truckData)
        str = "" & CDbl(Me.FaxLabel.Text) & "" & id
        Me.dataAccess.FillDataSet(str, faxData)
        Dim reportData As New TypedDataSet
        For i As Integer = 0 To headerData.Tables(0).Rows.Count - 1
            reportData.Tables("").Rows.Add()
            For j As Integer = 0 To headerData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(i)(j) = headerData.Tables(0).Rows(i)(j)
            Next
        Next
        For i As Integer = 0 To truckData.Tables(0).Rows.Count - 1
            reportData.Tables("").Rows.Add()
            For j As Integer = 0 To truckData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(i)(j) = truckData.Tables(0).Rows(i)(j)
            Next
        Next
        ' The third copy has the same row-index and column-order requirements as the two copies
        ' above it.
        For i As Integer = 0 To faxData.Tables(0).Rows.Count - 1
            reportData.Tables("").Rows.Add()
            For j As Integer = 0 To faxData.Tables(0).Columns.Count - 1
                reportData.Tables("").Rows(i)(j) = faxData.Tables(0).Rows(i)(j)
            Next
        Next
        Dim report As New ReportDocument
        report.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "" & reportFile)
        report.SetDataSource(reportData)
        Call ReleaseViewerReport()
        My.Forms.ReportConfig.ReportViewer.ReportSource = report
        My.Forms.ReportConfig.ReportViewer.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub
#End Region

End Class

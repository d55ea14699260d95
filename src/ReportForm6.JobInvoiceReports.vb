' Builds and shows printable reports for a liquidation or job record, and also handles a few form
' events that recalculate totals and save an entry. Each Show method takes a record ID (Ma) and a
' Kind string. If Kind contains "Stimul", a Stimulsoft template is compiled, pointed at
' AppSettings.cnStr, fed SQL text and values through report variables, and shown in an MDI child
' viewer. Otherwise the same tables are filled through _command, copied into a TypedDataSet and
' bound to a Crystal ReportDocument. That document replaces whatever the shared ReportConfig
' form's viewer was showing. Queries read filters from form controls (PeriodLookUp,
' CustomerLookUp) and from global AppSettings, so those must be set before a call.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary

Partial Public Class ReportForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the liquidation report for liquidation ID Ma, with header, detail and JC rows limited
    ''' to the period chosen in PeriodLookUp.
    ''' </summary>
    Public Sub ShowInvoiceReport(ByVal Ma As Integer, ByVal Kind As String)
        Dim ds1, ds2, ds3 As DataSet
        Dim dsReport As TypedDataSet
        Dim crR As ReportDocument
        Dim pvc As ParameterValues
        Dim pdvc As ParameterDiscreteValue
        ' The Stimulsoft branch ends with Exit Sub, so the Crystal code below runs only when Kind
        ' lacks "Stimul".
        If Kind.Contains("Stimul") Then
            Dim mrd As StiReport = New StiReport
            ' The template path is the startup path with its last nine characters removed, then
            ' the file name, then Kind appended.
            mrd.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\AcLiquidation.mrt" & Kind)
            mrd.Compile()
            ' Connection strings are set on the compiled report's dictionary, because after
            ' Compile that is the instance whose data sources are used for rendering.
            For Each db As StiSqlDatabase In mrd.CompiledReport.Dictionary.Databases
                db.ConnectionString = AppSettings.cnStr
            Next
            mrd("Date") = AppSettings.AcOpen
            ' These variables receive whole SELECT statements as text rather than data; Ma and the
            ' period are concatenated in as numbers, and Val turns an empty or non-numeric period
            ' into 0.
            mrd("OrderNo") = "SELECT * from Orders where OrderNo= " & CStr(AppSettings.OrderNo)
            mrd("Liquidation") = "SELECT * from [AcLiquidation] where ID= " & CStr(Ma)
            mrd("LiquidationDT") = "SELECT * from [AcLiquidationDT] where Period= " & CStr(Val(PeriodLookUp.EditValue)) & " and AcID= " & CStr(Ma)
            mrd("LiquidationJC") = "SELECT * from [AcLiquidationJC] where Period= " & CStr(Val(PeriodLookUp.EditValue)) & " and AcID= " & CStr(Ma)
            ' Rendering happens here with the progress display turned off (False), and the
            ' dictionary is synchronized before the report is handed to the viewer.
            mrd.Render(False)
            mrd.Dictionary.Synchronize()
            Dim viewer As ReportViewerForm = New ReportViewerForm("", Nothing, "", False)
            viewer.StiViewerControl1.Report = mrd
            viewer.StiViewerControl1.Refresh()
            ' The viewer opens as an MDI child of the SessionInfo form instead of as a separate
            ' top-level window.
            viewer.MdiParent = My.Forms.SessionInfo
            viewer.Show()
            Exit Sub
        End If
        ds1 = New DataSet
        ds2 = New DataSet
        ds3 = New DataSet
        ' Each query fills its own DataSet, so each result is read below from Tables(0) of its own
        ' set.
        _sqlText = "SELECT * from [AcLiquidation] where ID= " & CStr(Ma)
        _command.Fill(_sqlText, ds1)
        _sqlText = "SELECT * from [AcLiquidationDT] where Period= " & CStr(Val(PeriodLookUp.EditValue)) & " and AcID= " & CStr(Ma)
        _command.Fill(_sqlText, ds2)
        _sqlText = "SELECT * from [AcLiquidationJC] where Period= " & CStr(Val(PeriodLookUp.EditValue)) & " and AcID= " & CStr(Ma)
        _command.Fill(_sqlText, ds3)
        ' The typed set starts empty, so the new row index i in each target table matches the
        ' source row index i.
        dsReport = New TypedDataSet
        ' Values are copied by column position, not by name, so the query's column order must
        ' match the typed table's column order. A source with more columns than the target makes
        ' the inner loop index past the end and throw.
        For i As Integer = 0 To ds1.Tables(0).Rows.Count - 1
            dsReport.Tables("AcLiquidation").Rows.Add()
            For j As Integer = 0 To ds1.Tables(0).Columns.Count - 1
                dsReport.Tables("AcLiquidation").Rows(i)(j) = ds1.Tables(0).Rows(i)(j)
            Next
        Next
        For i As Integer = 0 To ds2.Tables(0).Rows.Count - 1
            dsReport.Tables("AcLiquidationDT").Rows.Add()
            For j As Integer = 0 To ds2.Tables(0).Columns.Count - 1
                dsReport.Tables("AcLiquidationDT").Rows(i)(j) = ds2.Tables(0).Rows(i)(j)
            Next
        Next
        For i As Integer = 0 To ds3.Tables(0).Rows.Count - 1
            dsReport.Tables("AcLiquidationJC").Rows.Add()
            For j As Integer = 0 To ds3.Tables(0).Columns.Count - 1
                dsReport.Tables("AcLiquidationJC").Rows(i)(j) = ds3.Tables(0).Rows(i)(j)
            Next
        Next
        crR = New ReportDocument()
        ' The Crystal report is built from the startup path in the same way as the Stimulsoft
        ' template.
        crR.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\CR_AcLiquidation.rpt" & Kind)
        crR.SetDataSource(dsReport)
        pvc = New ParameterValues
        pdvc = New ParameterDiscreteValue
        pdvc.Value = AppSettings.AcOpen
        Dim acl1 As ParameterFieldDefinition = crR.DataDefinition.ParameterFields("Date")
        ' The Date parameter's current values are cleared before the one discrete value is added,
        ' so only AcOpen is applied.
        pvc = acl1.CurrentValues
        pvc.Clear()
        pvc.Add(pdvc)
        acl1.ApplyCurrentValues(pvc)
        ' The previous report is read before the source is swapped, so it can be closed and
        ' disposed only after the viewer has let go of it. Disposing it first would leave the
        ' viewer bound to a closed document.
        Dim oldReport As ReportDocument = TryCast(My.Forms.ReportConfig.CrystalReportViewer1.ReportSource, ReportDocument)
        My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = crR
        If oldReport IsNot Nothing Then
            oldReport.Close()
            oldReport.Dispose()
        End If
        ' Refresh makes the viewer load the new source before the shared ReportConfig form is
        ' shown or brought up.
        My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' Shows the invoice driver report for job Ma. In the Stimulsoft branch, when outlook is True,
    ''' the rendered report is also saved as a PDF.
    ''' </summary>
    Public Sub ShowOrderReport(ByVal Ma As Integer, ByVal Kind As String, ByVal outlook As Boolean)
        Dim ds1, ds2, ds3 As DataSet
        Dim dsReport As TypedDataSet
        Dim crR As ReportDocument
        Dim pvc As ParameterValues
        Dim pdvc As ParameterDiscreteValue
        If Kind.Contains("Stimul") Then
            Dim mrd As StiReport = New StiReport
            mrd.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\AC_INVOICEDRIVER.mrt" & Kind)
            mrd.Compile()
            Dim ds4 As DataSet
            Dim viewer As ReportViewerForm
            For Each db As StiSqlDatabase In mrd.CompiledReport.Dictionary.Databases
                db.ConnectionString = AppSettings.cnStr
            Next
            ds4 = New DataSet
            ' Only when AcOpen contains "CUSTOM" is the vendor looked up by the number in
            ' TotalLabel and its code and name set as report variables.
            If AppSettings.AcOpen.Contains("CUSTOM") Then
                _sqlText = "Select Code,Name,telephone from Vendor where Code=" & CStr(Val(TotalLabel.Text))
                _command.Fill(_sqlText, ds4)
                ' Rows(0) assumes the vendor query returned at least one row; an unknown code
                ' leaves the table empty and this indexing throws.
                mrd("Code") = ds4.Tables(0).Rows(0)("Code")
                mrd("Customer") = ds4.Tables(0).Rows(0)("Name")
            End If
            mrd("Date") = AppSettings.AcOpen
            mrd("Dollar") = AppSettings.Dollar
            mrd("_Period") = AppSettings.Period
            mrd("OrderNo") = "SELECT * from Orders where OrderNo= " & CStr(AppSettings.OrderNo)
            mrd("_Job") = "select * from AcJobJC where ID=" & CStr(Ma)
            ' The customer filter comes from CustomerLookUp; Val turns an empty selection into
            ' code 0.
            mrd("_Vendor") = "select * from Vendor where Code=" & CStr(Val(CustomerLookUp.EditValue)) & " and ID= " & CStr(Ma)
            mrd("_Invoice") = "select * from ARInvoices where CUSTOMER_NO=" & CStr(Val(CustomerLookUp.EditValue)) & " and AcID= " & CStr(Ma)
            mrd.Render(False)
            mrd.Dictionary.Synchronize()
            viewer = New ReportViewerForm("", Nothing, "", False)
            viewer.StiViewerControl1.Report = mrd
            viewer.StiViewerControl1.Refresh()
            viewer.MdiParent = My.Forms.SessionInfo
            viewer.Show()
            ' The export folder MR under the startup path is created when it is missing, so
            ' ExportDocument has a directory to write into.
            If outlook And outlook Then
                If Not IO.Directory.Exists(Application.StartupPath & "\MR") Then
                    IO.Directory.CreateDirectory(Application.StartupPath & "\MR")
                End If
                ' The PDF name uses the raw text of QuantityTextBox, so the same text overwrites
                ' the earlier file of that name.
                Dim sPath As String = Application.StartupPath & "\MR\MR-ACDRIVER-" & QuantityTextBox.Text & ".pdf"
                viewer.StiViewerControl1.Report = mrd
                viewer.StiViewerControl1.Refresh()
                mrd.ExportDocument(StiExportFormat.Pdf, sPath)
            End If
            Exit Sub
        End If
        ds1 = New DataSet
        ds2 = New DataSet
        ds3 = New DataSet
        _sqlText = "SELECT * from [AcLiquidation] where ID= " & CStr(Ma)
        _command.Fill(_sqlText, ds1)
        ' The Crystal branch fills the liquidation, customer and customs tables; the customer and
        ' customs rows are both filtered by the CustomerLookUp code and by Ma.
        _sqlText = "select * from CUSTOMERS where CODE=" & CStr(Val(CustomerLookUp.EditValue)) & " and AcID= " & CStr(Ma)
        _command.Fill(_sqlText, ds2)
        _sqlText = "SELECT * from [AcCustoms] where Cus_ID=" & CStr(Val(CustomerLookUp.EditValue)) & " and ID= " & CStr(Ma)
        _command.Fill(_sqlText, ds3)
        dsReport = New TypedDataSet
        For i As Integer = 0 To ds1.Tables(0).Rows.Count - 1
            dsReport.Tables("AcLiquidation").Rows.Add()
            For j As Integer = 0 To ds1.Tables(0).Columns.Count - 1
                dsReport.Tables("AcLiquidation").Rows(i)(j) = ds1.Tables(0).Rows(i)(j)
            Next
        Next
        For i As Integer = 0 To ds2.Tables(0).Rows.Count - 1
            dsReport.Tables("Customers").Rows.Add()
            For j As Integer = 0 To ds2.Tables(0).Columns.Count - 1
                dsReport.Tables("Customers").Rows(i)(j) = ds2.Tables(0).Rows(i)(j)
            Next
        Next
        For i As Integer = 0 To ds3.Tables(0).Rows.Count - 1
            dsReport.Tables("AcCustoms").Rows.Add()
            For j As Integer = 0 To ds3.Tables(0).Columns.Count - 1
                dsReport.Tables("AcCustoms").Rows(i)(j) = ds3.Tables(0).Rows(i)(j)
            Next
        Next
        crR = New ReportDocument()
        crR.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\CR_AC_INVOICEDRIVER.rpt" & Kind)
        crR.SetDataSource(dsReport)
        pvc = New ParameterValues
        pdvc = New ParameterDiscreteValue
        pdvc.Value = AppSettings.AcOpen
        Dim acl1 As ParameterFieldDefinition = crR.DataDefinition.ParameterFields("Date")
        pvc = acl1.CurrentValues
        pvc.Clear()
        pvc.Add(pdvc)
        acl1.ApplyCurrentValues(pvc)
        Dim oldReport As ReportDocument = TryCast(My.Forms.ReportConfig.CrystalReportViewer1.ReportSource, ReportDocument)
        My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = crR
        If oldReport IsNot Nothing Then
            oldReport.Close()
            oldReport.Dispose()
        End If
        My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' Shows a delivery report for job Ma, combining job, JV, customer, liquidation JC and invoice
    ''' rows. The selected period and customer both narrow the queries.
    ''' </summary>
    Public Sub ShowDeliveryReport(ByVal Ma As Integer, ByVal Kind As String)
        Dim ds1, ds2, ds3, ds4, ds5 As DataSet
        Dim dsReport As TypedDataSet
        Dim crR As ReportDocument
        Dim pvc As ParameterValues
        Dim pdvc As ParameterDiscreteValue
        If Kind.Contains("Stimul") Then
            Dim mrd As StiReport = New StiReport
            mrd.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\AC_INVOICEDRIVER.mrt" & Kind)
            mrd.Compile()
            For Each db As StiSqlDatabase In mrd.CompiledReport.Dictionary.Databases
                db.ConnectionString = AppSettings.cnStr
            Next
            mrd("Date") = AppSettings.AcOpen
            mrd("OrderNo") = "SELECT * from Orders where OrderNo= " & CStr(AppSettings.OrderNo)
            mrd("_Job") = "select * from AcJobJC where ID=" & CStr(Ma)
            ' The Stimulsoft branch passes five SQL texts as variables; Period and customer code
            ' come through Val, so blanks become 0.
            mrd("Detail") = "SELECT * from [AcLiquidationJC] where Period= " & CStr(Val(PeriodLookUp.EditValue)) & " and AcID= " & CStr(Ma)
            mrd("Customer") = "select * from CUSTOMERS where CODE=" & CStr(Val(CustomerLookUp.EditValue)) & " and AcID= " & CStr(Ma)
            mrd("Liquidation") = "SELECT * from [AcLiquidationDT] where Period= " & CStr(Val(PeriodLookUp.EditValue)) & " and AcID= " & CStr(Ma)
            mrd("Invoice") = "select * from ARInvoices where CUSTOMER_NO=" & CStr(Val(CustomerLookUp.EditValue)) & " and ID= " & CStr(Ma)
            mrd.Render(False)
            mrd.Dictionary.Synchronize()
            Dim viewer As ReportViewerForm = New ReportViewerForm("", Nothing, "", False)
            viewer.StiViewerControl1.Report = mrd
            viewer.StiViewerControl1.Refresh()
            viewer.MdiParent = My.Forms.SessionInfo
            viewer.Show()
            Exit Sub
        End If
        ds1 = New DataSet
        ds2 = New DataSet
        ds3 = New DataSet
        ds4 = New DataSet
        ds5 = New DataSet
        ' Five separate DataSets are filled. ds5 is filled before ds4, but each is copied to its
        ' own named table below, so fill order does not change the result.
        _sqlText = "SELECT * from [AcJobJC] where ID= " & CStr(Ma)
        _command.Fill(_sqlText, ds1)
        _sqlText = "SELECT * from [AcJobJV] where Period= " & CStr(Val(PeriodLookUp.EditValue)) & " and AcID= " & CStr(Ma)
        _command.Fill(_sqlText, ds2)
        _sqlText = "select * from CUSTOMERS where CODE=" & CStr(Val(CustomerLookUp.EditValue)) & " and ID= " & CStr(Ma)
        _command.Fill(_sqlText, ds3)
        _sqlText = "SELECT * from [AcLiquidationJC] where Period= " & CStr(Val(PeriodLookUp.EditValue)) & " and AcID= " & CStr(Ma)
        _command.Fill(_sqlText, ds5)
        _sqlText = "select * from ARInvoices where CUSTOMER_NO=" & CStr(Val(CustomerLookUp.EditValue)) & " and ID= " & CStr(Ma)
        _command.Fill(_sqlText, ds4)
        dsReport = New TypedDataSet
        ' The same positional copy as above is used, so each typed table (AcJobJC, AcJobJV,
        ' Customers, AcLiquidationJC, ARInvoices) must list columns in query order.
        For i As Integer = 0 To ds1.Tables(0).Rows.Count - 1
            dsReport.Tables("AcJobJC").Rows.Add()
            For j As Integer = 0 To ds1.Tables(0).Columns.Count - 1
                dsReport.Tables("AcJobJC").Rows(i)(j) = ds1.Tables(0).Rows(i)(j)
            Next
        Next
        For i As Integer = 0 To ds2.Tables(0).Rows.Count - 1
            dsReport.Tables("AcJobJV").Rows.Add()
            For j As Integer = 0 To ds2.Tables(0).Columns.Count - 1
                dsReport.Tables("AcJobJV").Rows(i)(j) = ds2.Tables(0).Rows(i)(j)
            Next
        Next
        For i As Integer = 0 To ds3.Tables(0).Rows.Count - 1
            dsReport.Tables("Customers").Rows.Add()
            For j As Integer = 0 To ds3.Tables(0).Columns.Count - 1
                dsReport.Tables("Customers").Rows(i)(j) = ds3.Tables(0).Rows(i)(j)
            Next
        Next
        For i As Integer = 0 To ds5.Tables(0).Rows.Count - 1
            dsReport.Tables("AcLiquidationJC").Rows.Add()
            For j As Integer = 0 To ds5.Tables(0).Columns.Count - 1
                dsReport.Tables("AcLiquidationJC").Rows(i)(j) = ds5.Tables(0).Rows(i)(j)
            Next
        Next
        For i As Integer = 0 To ds4.Tables(0).Rows.Count - 1
            dsReport.Tables("ARInvoices").Rows.Add()
            For j As Integer = 0 To ds4.Tables(0).Columns.Count - 1
                dsReport.Tables("ARInvoices").Rows(i)(j) = ds4.Tables(0).Rows(i)(j)
            Next
        Next
        crR = New ReportDocument()
        crR.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\CR_AC_INVOICEVENDOR.rpt" & Kind)
        crR.SetDataSource(dsReport)
        pvc = New ParameterValues
        pdvc = New ParameterDiscreteValue
        pdvc.Value = AppSettings.AcOpen
        Dim acl1 As ParameterFieldDefinition = crR.DataDefinition.ParameterFields("Date")
        pvc = acl1.CurrentValues
        pvc.Clear()
        pvc.Add(pdvc)
        acl1.ApplyCurrentValues(pvc)
        Dim oldReport As ReportDocument = TryCast(My.Forms.ReportConfig.CrystalReportViewer1.ReportSource, ReportDocument)
        My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = crR
        If oldReport IsNot Nothing Then
            oldReport.Close()
            oldReport.Dispose()
        End If
        My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' Shows a job summary with truck JV rows for job Ma in the current branch, and sets a
    ''' date-range caption. The outlook flag is passed to the viewer constructor only in the
    ''' Stimulsoft branch.
    ''' </summary>
    Public Sub ShowSummaryReport(ByVal Ma As Integer, ByVal Kind As String, ByVal outlook As Boolean)
        Dim ds1, ds2 As DataSet
        Dim dsReport As TypedDataSet
        Dim crR As ReportDocument
        Dim pvc As ParameterValues
        Dim pdvc As ParameterDiscreteValue
        If Kind.Contains("Stimul") Then
            Dim mrd As StiReport = New StiReport
            mrd.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\CR_AC_INVOICEVENDOR.rpt" & Kind)
            mrd.Compile()
            For Each db As StiSqlDatabase In mrd.CompiledReport.Dictionary.Databases
                db.ConnectionString = AppSettings.cnStr
            Next
            mrd("Date") = AppSettings.AcOpen
            mrd("_Job") = "select * from AcJobJC where ID=" & CStr(Ma)
            ' Single quotes in BranchCode are doubled so the value stays inside its SQL string
            ' literal; for example A'B becomes A''B.
            mrd("Detail") = "select * from AcJobJVTruck where Acid=" & CStr(Ma) & " and Branch='" & Replace(AppSettings.BranchCode, "'", "''") & "'"
            ' The Range text is built from FromDate and ToDate in day/month/year form, with a
            ' trailing space, and shown as a caption rather than used as a filter.
            mrd("Range") = "From " & Format(AppSettings.FromDate, "dd/MM/yyyy") & " To " & Format(AppSettings.ToDate, "dd/MM/yyyy") & " "
            mrd.Render(False)
            mrd.Dictionary.Synchronize()
            ' Unlike the other Stimulsoft viewers, this one receives the caller's outlook flag as
            ' its last constructor argument.
            Dim viewer As ReportViewerForm = New ReportViewerForm("", Nothing, "", outlook)
            viewer.StiViewerControl1.Report = mrd
            viewer.StiViewerControl1.Refresh()
            viewer.MdiParent = My.Forms.SessionInfo
            viewer.Show()
            Exit Sub
        End If
        ds1 = New DataSet
        ds2 = New DataSet
        _sqlText = "SELECT * from [AcLiquidation] where ID= " & CStr(Ma)
        _command.Fill(_sqlText, ds1)
        _sqlText = "select * from AcJobJVTruck where Acid=" & CStr(Ma) & " and Branch='" & Replace(AppSettings.BranchCode, "'", "''") & "'"
        _command.Fill(_sqlText, ds2)
        dsReport = New TypedDataSet
        For i As Integer = 0 To ds1.Tables(0).Rows.Count - 1
            ' Rows are copied by column position into the AcJobJC and AcJobJVTruck typed tables,
            ' as in the other methods.
            dsReport.Tables("AcJobJC").Rows.Add()
            For j As Integer = 0 To ds1.Tables(0).Columns.Count - 1
                dsReport.Tables("AcJobJC").Rows(i)(j) = ds1.Tables(0).Rows(i)(j)
            Next
        Next
        For i As Integer = 0 To ds2.Tables(0).Rows.Count - 1
            dsReport.Tables("AcJobJVTruck").Rows.Add()
            For j As Integer = 0 To ds2.Tables(0).Columns.Count - 1
                dsReport.Tables("AcJobJVTruck").Rows(i)(j) = ds2.Tables(0).Rows(i)(j)
            Next
        Next
        crR = New ReportDocument()
        crR.Load(Strings.Left(Application.StartupPath, Len(Application.StartupPath) - 9) & "\AcLiquidation.mrt" & Kind)
        crR.SetDataSource(dsReport)
        pvc = New ParameterValues
        pdvc = New ParameterDiscreteValue
        pdvc.Value = AppSettings.AcOpen
        Dim acl1 As ParameterFieldDefinition = crR.DataDefinition.ParameterFields("Date")
        pvc = acl1.CurrentValues
        pvc.Clear()
        pvc.Add(pdvc)
        acl1.ApplyCurrentValues(pvc)
        ' The same discrete value object is given the range text and then applied as the only
        ' current value of the Range parameter.
        pdvc.Value = "From " & Format(AppSettings.FromDate, "dd/MM/yyyy") & " To " & Format(AppSettings.ToDate, "dd/MM/yyyy") & " "
        Dim acl2 As ParameterFieldDefinition = crR.DataDefinition.ParameterFields("Range")
        pvc = acl2.CurrentValues
        pvc.Clear()
        pvc.Add(pdvc)
        acl2.ApplyCurrentValues(pvc)
        Dim oldReport As ReportDocument = TryCast(My.Forms.ReportConfig.CrystalReportViewer1.ReportSource, ReportDocument)
        My.Forms.ReportConfig.CrystalReportViewer1.ReportSource = crR
        If oldReport IsNot Nothing Then
            oldReport.Close()
            oldReport.Dispose()
        End If
        My.Forms.ReportConfig.CrystalReportViewer1.Refresh()
        My.Forms.ReportConfig.Show()
    End Sub

    ''' <summary>
    ''' Late-bound handler that works on any sender exposing Enabled, SelectedIndex and Items, such
    ''' as a combo box.
    ''' </summary>
    Private Sub HandleFormShown(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The sender is re-enabled every time the handler runs, whether or not it was disabled.
        sender.Enabled = True
        ' The first item is selected only when nothing is selected yet; an empty list stays at -1,
        ' and an existing selection is kept.
        If sender.SelectedIndex = -1 And sender.Items.Count > 0 Then
            sender.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Chains three totals. For example, with Tax 10 and Adjust 5, RemarkBox gets 15. With Price
    ''' 100, PriceTextBox2 gets 115 in NumberFormat. With CodeBox 20, BalanceBox gets 95.
    ''' </summary>
    Public Sub RecalculateFirstTotals()
        RemarkBox.Text = CStr(Val(TaxTextBox.Text) + Val(AdjustBox.Text))
        PriceTextBox2.Text = Format(Val(RemarkBox.Text) + Val(PriceBox.Text), AppSettings.NumberFormat)
        BalanceBox.Text = CStr(Val(PriceTextBox2.Text) - Val(CodeBox.Text))
    End Sub

    ''' <summary>
    ''' Same three-step chain for the second set of boxes. For example, with Discount 10 and Fax 5,
    ''' GrossBox gets 15. With NetBase 100, AmountTextBox gets 115 formatted. With DiscountBase 20,
    ''' AmountBox gets 95.
    ''' </summary>
    Public Sub RecalculateSecondTotals()
        GrossBox.Text = CStr(Val(DiscountTextBox.Text) + Val(FaxBox.Text))
        AmountTextBox.Text = Format(Val(GrossBox.Text) + Val(NetBaseBox.Text), AppSettings.NumberFormat)
        AmountBox.Text = CStr(Val(AmountTextBox.Text) - Val(DiscountBaseBox.Text))
    End Sub

    ''' <summary>
    ''' Validates the VAT choice and amount, checks the amount against the job balance, then saves
    ''' and resets the entry controls. Each failed check shows a message, focuses the control
    ''' concerned and stops.
    ''' </summary>
    Private Sub HandleSaveClick(ByVal sender As Object, ByVal e As EventArgs)
        If PaymentMethodBox.SelectedIndex = -1 Then
            MsgBox("Please, Choose %Vat", MsgBoxStyle.Information)
            PaymentMethodBox.Focus()
            Exit Sub
        End If
        ' Val returns 0 for empty or non-numeric text, so a blank amount is refused in the same
        ' way as a typed zero.
        If Val(QuantityBox.Text) = 0 Then
            MsgBox("Please choose Amount Vat!", MsgBoxStyle.Information)
            QuantityBox.Focus()
            Exit Sub
        End If
        If PaymentMethodBox.SelectedIndex = -1 And Val(QuantityBox.Text) > 0 Then
            MsgBox("Please choose Vat", MsgBoxStyle.Information)
            PaymentMethodBox.Focus()
            Exit Sub
        End If
        ' The balance is read fresh from ACJobJC for the ID in AmountLabel and written into
        ' BalanceBox, replacing any value calculated earlier on the form.
        _sqlText = "SELECT [Balance] FROM ACJobJC WHERE ID=" & CStr(Val(AmountLabel.Text))
        BalanceBox.Text = CStr(_command.ExecuteScalar(_sqlText))
        ' Only users of type "User" are held to the balance limit; other user types can save an
        ' amount above it.
        If AppSettings.UserType = "User" AndAlso Val(QuantityBox.Text) > Val(BalanceBox.Text) Then
            MsgBox("Amount is greater than balance", MsgBoxStyle.Information)
            QuantityBox.Focus()
            Exit Sub
        End If
        Dim b As String = ""
        ' b holds a date-range condition built from FromDate and ToDate in SqlDateFormat, and is
        ' passed to SaveEntry as text.
        b = " Dates between '" & Format(AppSettings.FromDate, AppSettings.SqlDateFormat) & "' and '" & Format(AppSettings.ToDate, AppSettings.SqlDateFormat) & "'"
        ' Saving stops when ACJobJC has no rows, and the count found is passed on to SaveEntry.
        Dim count As Integer = GetRowCount("ACJobJC")
        If count = 0 Then
            MsgBox("No data found", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' DocumentDateEdit text must parse as a date, or CDate throws before anything is saved.
        SaveEntry(CInt(Val(AmountLabel.Text)), count, PriceTextBox.Text, b, Format(CDate(DocumentDateEdit.Text), AppSettings.DateFormat))
        MsgBox("Action Completed", MsgBoxStyle.Information)
        QuantityBox.Clear()
        CodeBox2.Clear()
        ' The quantity and code boxes are cleared first, then SaveRecord runs with the default
        ' filter and the same ID, and focus returns to the grid.
        SaveRecord(AppSettings.DefaultFilter, CInt(Val(AmountLabel.Text)))
        ItemGrid.Focus()
        ConfigureControls()
    End Sub

End Class

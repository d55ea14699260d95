' Builds a fuel diary report for a chosen date range and lets the user print it or export it to
' Excel. RunReport loads diary rows from spGetDiary. It then widens that first table with columns
' from spGetFuelSummary and spGetFuelDetail, matching rows on VehicleCode, and fills in totals and
' derived values. The widened table is bound to the grid. The print and export handlers both read
' that grid, so they show whatever the last RunReport produced.
Imports DevExpress.XtraPrinting
Imports DevExpress.LookAndFeel
Imports System.Drawing.Printing

Public Class ReportForm8
    Private myAdapter As New DataAccess3
    Private mySQL As String
    ''' <summary>
    ''' Replaced on every RunReport; its first table is the grid's data source after a run.
    ''' </summary>
    Private myDS As DataSet = New DataSet

    Private Sub ReportForm8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The pickers start at the application's stored period, so the first run covers that
        ' period unless the user changes it.
        FromPicker.Value = AppSettings.PeriodStartDate
        dtp_end.Value = AppSettings.PeriodEndDate
    End Sub

    Public Sub RunReport()
        ' A fresh DataSet is needed because the steps below add columns by name, and adding an
        ' existing column name to a DataTable raises an error on a second run.
        myDS = New DataSet
        ReportView.Columns.Clear()
        ' Both dates are formatted with AppSettings.SqlDateFormat and single-quoted, giving the
        ' first two procedure arguments; the third is an empty string.
        Dim strWhere As String = "'" & Format(FromPicker.Value, AppSettings.SqlDateFormat) & "','" & Format(dtp_end.Value, AppSettings.SqlDateFormat) & "'"
        mySQL = "exec spGetDiary " & strWhere & ",''"
        myAdapter.FillDataSet(mySQL, myDS)
        Dim dsSummary As DataSet = New DataSet
        ' Each command is set and then given both date parameters before it is filled, and the
        ' detail command below repeats that order.
        myAdapter.SetCommand("spGetFuelSummary", CommandKind.StoredProcedure)
        myAdapter.AddParameter("@FromDate", SqlDataType.DateTime, FromPicker.Value, ParamDirection.Input, True)
        myAdapter.AddParameter("@ToDate", SqlDataType.DateTime, dtp_end.Value, ParamDirection.Input, True)
        myAdapter.FillFromCommand("FuelSummary", dsSummary)
        Dim dsDetail As DataSet = New DataSet
        myAdapter.SetCommand("spGetFuelDetail", CommandKind.StoredProcedure)
        myAdapter.AddParameter("@FromDate", SqlDataType.DateTime, FromPicker.Value, ParamDirection.Input, True)
        myAdapter.AddParameter("@ToDate", SqlDataType.DateTime, dtp_end.Value, ParamDirection.Input, True)
        myAdapter.FillFromCommand("FuelDetail", dsDetail)
        ' Everything below runs only when the summary procedure returned a table; otherwise the
        ' grid keeps its previous binding.
        If dsSummary.Tables.Count > 0 Then
            For Each col As DataColumn In dsSummary.Tables(0).Columns
                If col.ColumnName <> "VehicleCode" Then
                    ' VehicleCode is skipped because it is the join key already present in the
                    ' diary table.
                    myDS.Tables(0).Columns.Add(col.ColumnName, col.DataType)
                End If
            Next
            myDS.Tables(0).Columns.Add("TotalFuel", GetType(Double))
            For i As Integer = 0 To myDS.Tables(0).Rows.Count - 1
                ' The diary VehicleCode is trimmed before matching, and only the first matching
                ' summary row is used; rows without a match keep empty summary cells.
                Dim summaryRow As DataRow = dsSummary.Tables(0).Select("VehicleCode = '" & Trim(CStr(myDS.Tables(0).Rows(i)("VehicleCode"))) & "'", "").FirstOrDefault()
                If summaryRow IsNot Nothing Then
                    Dim total As Double = 0
                    ' Starts after the first three diary columns. The last column is TotalFuel,
                    ' just added, and it receives the running total. Every earlier column is
                    ' filled from the summary row by its name.
                    For j As Integer = 3 To myDS.Tables(0).Columns.Count - 1
                        If j = myDS.Tables(0).Columns.Count - 1 Then
                            myDS.Tables(0).Rows(i)("TotalFuel") = Val(total)
                        ElseIf myDS.Tables(0).Columns(j).ColumnName.ToString() <> "TotalFuel" Then
                            myDS.Tables(0).Rows(i)(j) = summaryRow(myDS.Tables(0).Columns(j).ColumnName.ToString())
                            ' DBNull counts as zero, so summary values 10, null and 5 give
                            ' TotalFuel 15.
                            total = CDbl(total + IIf(summaryRow(myDS.Tables(0).Columns(j).ColumnName.ToString()) Is DBNull.Value, 0, summaryRow(myDS.Tables(0).Columns(j).ColumnName.ToString())))
                        End If
                    Next
                End If
            Next
            If dsDetail.Tables.Count > 0 Then
                For Each col As DataColumn In dsDetail.Tables(0).Columns
                    If col.ColumnName <> "VehicleCode" Then
                        myDS.Tables(0).Columns.Add(col.ColumnName & "_Detail", col.DataType)
                    End If
                Next
            End If
            myDS.Tables(0).Columns.Add("UsedFuel", GetType(Double))
            myDS.Tables(0).Columns.Add("RemainFuel", GetType(Double))
            For i As Integer = 0 To myDS.Tables(0).Rows.Count - 1
                Dim detailRow As DataRow = If(dsDetail.Tables.Count > 0, dsDetail.Tables(0).Select("VehicleCode = '" & Trim(CStr(myDS.Tables(0).Rows(i)("VehicleCode"))) & "'", "").FirstOrDefault(), Nothing)
                If detailRow IsNot Nothing Then
                    Dim detailTotal As Double = 0
                    ' With a three-column diary table and a summary of VehicleCode plus three
                    ' values, the summary copies land at 3 to 5 and TotalFuel at 6. The detail
                    ' columns therefore start at 4 + 3 = 7.
                    Dim startIndex As Integer = dsSummary.Tables(0).Columns.Count + 3
                    For j As Integer = startIndex To myDS.Tables(0).Columns.Count - 1
                        If j = myDS.Tables(0).Columns.Count - 1 Then
                            ' Reached on the last column (RemainFuel). It writes LateTime, EndTime
                            ' and FinalTime by name, so those columns must already exist in the
                            ' table.
                            myDS.Tables(0).Rows(i)("LateTime") = detailTotal
                            ' EndTime is the third diary column minus UsedFuel, e.g. 50 − 12 = 38;
                            ' FinalTime below also subtracts DelayTime, but only when DelayTime is
                            ' not null.
                            myDS.Tables(0).Rows(i)("EndTime") = Val(myDS.Tables(0).Rows(i)(2)) - Val(myDS.Tables(0).Rows(i)("UsedFuel"))
                            If Not IsDBNull(myDS.Tables(0).Rows(i)("DelayTime")) Then
                                myDS.Tables(0).Rows(i)("FinalTime") = Val(myDS.Tables(0).Rows(i)(2)) - Val(myDS.Tables(0).Rows(i)("UsedFuel")) - Val(myDS.Tables(0).Rows(i)("DelayTime"))
                            End If
                        ElseIf myDS.Tables(0).Columns(j).ColumnName.ToString() <> "TotalFuel_Detail" Then
                            myDS.Tables(0).Rows(i)(j) = detailRow(myDS.Tables(0).Columns(j).ColumnName.ToString().Replace("_Detail", ""))
                            detailTotal = CDbl(detailTotal + IIf(detailRow(myDS.Tables(0).Columns(j).ColumnName.ToString().Replace("_Detail", "")) Is DBNull.Value, 0, detailRow(myDS.Tables(0).Columns(j).ColumnName.ToString().Replace("_Detail", ""))))
                        End If
                    Next
                End If
            Next
            dgv.DataSource = myDS.Tables(0)

            ReportView.Columns("DiaryDate").Caption = "Ngày"
            ' Skips the first grid column. Every other column is right-aligned and gets a Sum
            ' footer.
            For i As Integer = 1 To ReportView.Columns.Count - 1
                ReportView.Columns.Item(i).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                ReportView.Columns(i).Summary.Add(DevExpress.Data.SummaryItemType.Sum, ReportView.Columns(i).FieldName, "")
            Next
            ' These columns are looked up by field name, so each must exist in the bound table.
            ReportView.Columns("Afternoon").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            ReportView.Columns("OrderCodeName").AppearanceCell.BackColor = Color.LightGreen
            ReportView.Columns("DelayTime").AppearanceCell.BackColor = Color.LightCoral
            ReportView.Columns("LateTime").AppearanceCell.BackColor = Color.LightSalmon
            ReportView.Columns("EndTime").AppearanceCell.BackColor = Color.LightSkyBlue

            ' Auto width is turned off so BestFitColumns can size each column to its content.
            ReportView.OptionsView.ColumnAutoWidth = False
            ReportView.BestFitColumns()
        End If
    End Sub

    Private Sub RefreshButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshButton.Click
        Call RunReport()
    End Sub

    Private Sub btnMacDinh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Prive.Click
        Call PrintReportGrid(dgv, dgv.LookAndFeel, "Nhật ký")
    End Sub

    Private Sub PrintReportGrid(ByVal component As IPrintable, ByVal userLookAndFeel As UserLookAndFeel, ByVal txtTitle As String)
        Dim header As New PageHeaderArea()
        ' The company name, "BÁO CÁO" and the title are joined with no separator into one header
        ' line.
        header.Content.AddRange(New String() {AppSettings.ReportCompName & "BÁO CÁO" & txtTitle})
        Dim link1 As New PrintableComponentLink
        link1.PrintingSystemBase = New PrintingSystem()
        link1.Component = component
        link1.Landscape = False
        link1.PaperKind = PaperKind.A4
        ' No side or bottom margin; the 60 top margin leaves room for the page header.
        link1.Margins = New Margins(0, 0, 60, 0)
        link1.PageHeaderFooter = New PageHeaderFooter(header, Nothing)
        link1.ShowRibbonPreview(userLookAndFeel)
    End Sub

    Private Sub btnxuatexcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportButton.Click
        Dim file As SaveFileDialog = New SaveFileDialog()
        Try
            ' The filter lists both .xls and .xlsx, but the export below always uses the XLSX
            ' exporter with the chosen path.
            file.Filter = ("Excel Files(2003)|*.xls |Excel Files(2007)|*.xlsx")
            If (file.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                Dim ps As PrintingSystemBase = New DevExpress.XtraPrinting.PrintingSystemBase()
                Dim link As DevExpress.XtraPrintingLinks.CompositeLinkBase = New DevExpress.XtraPrintingLinks.CompositeLinkBase()
                link.PrintingSystemBase = ps
                Dim link1 As DevExpress.XtraPrintingLinks.PrintableComponentLinkBase = New DevExpress.XtraPrintingLinks.PrintableComponentLinkBase()
                link1.Component = dgv
                link.Links.Add(link1)
                Dim options As XlsxExportOptions = New XlsxExportOptions()
                ' Writes all pages into a single file, page by page.
                options.ExportMode = XlsxExportMode.SingleFilePageByPage
                link.CreatePageForEachLink()
                link.ExportToXlsx(file.FileName, options)
                ' The links and printing system are disposed only after ExportToXlsx returns.
                link1.Dispose()
                link.Dispose()
                ps.Dispose()
            End If
        Finally
            ' The Finally block disposes the dialog whether or not the user confirmed.
            If file IsNot Nothing Then file.Dispose()
        End Try
    End Sub

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        ' This handler only closes the form; it writes nothing.
        Me.Close()
    End Sub

    Private Sub ReportView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportView.DoubleClick
    End Sub
End Class
